<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSale
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lnkHelp = New System.Windows.Forms.LinkLabel
        Me.Label10 = New System.Windows.Forms.Label
        Me.ss_main = New System.Windows.Forms.StatusStrip
        Me.ssl_msg = New System.Windows.Forms.ToolStripStatusLabel
        Me.LV_MYARROWS = New System.Windows.Forms.ListView
        Me.TAB_MAIN = New System.Windows.Forms.TabControl
        Me.TP_1 = New System.Windows.Forms.TabPage
        Me.LV_ACCOUNTS = New System.Windows.Forms.ListView
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TP_2 = New System.Windows.Forms.TabPage
        Me.xtxt_profitloss_amt = New System.Windows.Forms.TextBox
        Me.xtxt_profitloss_rate = New System.Windows.Forms.TextBox
        Me.xtxt_market_price = New System.Windows.Forms.TextBox
        Me.xtxt_last_price = New System.Windows.Forms.TextBox
        Me.xtxt_net_amt = New System.Windows.Forms.TextBox
        Me.xtxt_rate_amt = New System.Windows.Forms.TextBox
        Me.xtxt_total_price = New System.Windows.Forms.TextBox
        Me.xtxt_buy_price = New System.Windows.Forms.TextBox
        Me.xtxt_qty_inhand = New System.Windows.Forms.TextBox
        Me.xtxt_comp_name = New System.Windows.Forms.TextBox
        Me.xtxt_comp_code = New System.Windows.Forms.TextBox
        Me.xtxt_date = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LV_SALE = New System.Windows.Forms.ListView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rb_net = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.rb_mincom_amt = New System.Windows.Forms.RadioButton
        Me.rb_bank = New System.Windows.Forms.RadioButton
        Me.TXT_DATE = New System.Windows.Forms.DateTimePicker
        Me.TXT_RATE = New System.Windows.Forms.TextBox
        Me.TXT_PRICE = New System.Windows.Forms.TextBox
        Me.TXT_QTY = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BTN_SAVE = New System.Windows.Forms.Button
        Me.BTN_EDIT = New System.Windows.Forms.Button
        Me.BTN_DELETE = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.TABMain = New System.Windows.Forms.TabControl
        Me.TP1_Sale = New System.Windows.Forms.TabPage
        Me.TP2_Help = New System.Windows.Forms.TabPage
        Me.wb_hlpSale = New System.Windows.Forms.WebBrowser
        Me.Panel1.SuspendLayout()
        Me.ss_main.SuspendLayout()
        Me.TAB_MAIN.SuspendLayout()
        Me.TP_1.SuspendLayout()
        Me.TP_2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TABMain.SuspendLayout()
        Me.TP1_Sale.SuspendLayout()
        Me.TP2_Help.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.thin_head
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.lnkHelp)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(786, 54)
        Me.Panel1.TabIndex = 0
        '
        'lnkHelp
        '
        Me.lnkHelp.AutoSize = True
        Me.lnkHelp.BackColor = System.Drawing.Color.Transparent
        Me.lnkHelp.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lnkHelp.ForeColor = System.Drawing.Color.White
        Me.lnkHelp.LinkColor = System.Drawing.Color.White
        Me.lnkHelp.Location = New System.Drawing.Point(5, 14)
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.Size = New System.Drawing.Size(44, 16)
        Me.lnkHelp.TabIndex = 2
        Me.lnkHelp.TabStop = True
        Me.lnkHelp.Text = "مساعده"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label10.Location = New System.Drawing.Point(689, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 22)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "بيع أسهم"
        '
        'ss_main
        '
        Me.ss_main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssl_msg})
        Me.ss_main.Location = New System.Drawing.Point(0, 520)
        Me.ss_main.Name = "ss_main"
        Me.ss_main.ShowItemToolTips = True
        Me.ss_main.Size = New System.Drawing.Size(786, 22)
        Me.ss_main.TabIndex = 1
        Me.ss_main.Text = "StatusStrip1"
        '
        'ssl_msg
        '
        Me.ssl_msg.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ssl_msg.Name = "ssl_msg"
        Me.ssl_msg.RightToLeftAutoMirrorImage = True
        Me.ssl_msg.Size = New System.Drawing.Size(0, 17)
        '
        'LV_MYARROWS
        '
        Me.LV_MYARROWS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_MYARROWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LV_MYARROWS.FullRowSelect = True
        Me.LV_MYARROWS.GridLines = True
        Me.LV_MYARROWS.HideSelection = False
        Me.LV_MYARROWS.Location = New System.Drawing.Point(4, 171)
        Me.LV_MYARROWS.MultiSelect = False
        Me.LV_MYARROWS.Name = "LV_MYARROWS"
        Me.LV_MYARROWS.RightToLeftLayout = True
        Me.LV_MYARROWS.Size = New System.Drawing.Size(323, 219)
        Me.LV_MYARROWS.TabIndex = 3
        Me.LV_MYARROWS.UseCompatibleStateImageBehavior = False
        Me.LV_MYARROWS.View = System.Windows.Forms.View.Details
        '
        'TAB_MAIN
        '
        Me.TAB_MAIN.Controls.Add(Me.TP_1)
        Me.TAB_MAIN.Controls.Add(Me.TP_2)
        Me.TAB_MAIN.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TAB_MAIN.Location = New System.Drawing.Point(430, 5)
        Me.TAB_MAIN.Name = "TAB_MAIN"
        Me.TAB_MAIN.RightToLeftLayout = True
        Me.TAB_MAIN.SelectedIndex = 0
        Me.TAB_MAIN.Size = New System.Drawing.Size(338, 425)
        Me.TAB_MAIN.TabIndex = 4
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.LV_ACCOUNTS)
        Me.TP_1.Controls.Add(Me.Label6)
        Me.TP_1.Controls.Add(Me.Label2)
        Me.TP_1.Controls.Add(Me.LV_MYARROWS)
        Me.TP_1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TP_1.Location = New System.Drawing.Point(4, 25)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(330, 396)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "الأسهم المملوكه"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'LV_ACCOUNTS
        '
        Me.LV_ACCOUNTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LV_ACCOUNTS.FullRowSelect = True
        Me.LV_ACCOUNTS.GridLines = True
        Me.LV_ACCOUNTS.HideSelection = False
        Me.LV_ACCOUNTS.Location = New System.Drawing.Point(4, 29)
        Me.LV_ACCOUNTS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LV_ACCOUNTS.MultiSelect = False
        Me.LV_ACCOUNTS.Name = "LV_ACCOUNTS"
        Me.LV_ACCOUNTS.RightToLeftLayout = True
        Me.LV_ACCOUNTS.ShowItemToolTips = True
        Me.LV_ACCOUNTS.Size = New System.Drawing.Size(323, 114)
        Me.LV_ACCOUNTS.TabIndex = 7
        Me.LV_ACCOUNTS.UseCompatibleStateImageBehavior = False
        Me.LV_ACCOUNTS.View = System.Windows.Forms.View.Details
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(250, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "أختار المحفظه"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(191, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "أختار السهم الذي تريد بيعه"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_2
        '
        Me.TP_2.Controls.Add(Me.xtxt_profitloss_amt)
        Me.TP_2.Controls.Add(Me.xtxt_profitloss_rate)
        Me.TP_2.Controls.Add(Me.xtxt_market_price)
        Me.TP_2.Controls.Add(Me.xtxt_last_price)
        Me.TP_2.Controls.Add(Me.xtxt_net_amt)
        Me.TP_2.Controls.Add(Me.xtxt_rate_amt)
        Me.TP_2.Controls.Add(Me.xtxt_total_price)
        Me.TP_2.Controls.Add(Me.xtxt_buy_price)
        Me.TP_2.Controls.Add(Me.xtxt_qty_inhand)
        Me.TP_2.Controls.Add(Me.xtxt_comp_name)
        Me.TP_2.Controls.Add(Me.xtxt_comp_code)
        Me.TP_2.Controls.Add(Me.xtxt_date)
        Me.TP_2.Controls.Add(Me.Label19)
        Me.TP_2.Controls.Add(Me.Label18)
        Me.TP_2.Controls.Add(Me.Label17)
        Me.TP_2.Controls.Add(Me.Label16)
        Me.TP_2.Controls.Add(Me.Label15)
        Me.TP_2.Controls.Add(Me.Label14)
        Me.TP_2.Controls.Add(Me.Label13)
        Me.TP_2.Controls.Add(Me.Label12)
        Me.TP_2.Controls.Add(Me.Label11)
        Me.TP_2.Controls.Add(Me.Label9)
        Me.TP_2.Controls.Add(Me.Label8)
        Me.TP_2.Controls.Add(Me.Label7)
        Me.TP_2.ForeColor = System.Drawing.Color.Black
        Me.TP_2.Location = New System.Drawing.Point(4, 25)
        Me.TP_2.Name = "TP_2"
        Me.TP_2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_2.Size = New System.Drawing.Size(330, 396)
        Me.TP_2.TabIndex = 1
        Me.TP_2.Text = "السهم"
        Me.TP_2.UseVisualStyleBackColor = True
        '
        'xtxt_profitloss_amt
        '
        Me.xtxt_profitloss_amt.BackColor = System.Drawing.Color.FloralWhite
        Me.xtxt_profitloss_amt.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtxt_profitloss_amt.ForeColor = System.Drawing.Color.Green
        Me.xtxt_profitloss_amt.Location = New System.Drawing.Point(17, 360)
        Me.xtxt_profitloss_amt.Name = "xtxt_profitloss_amt"
        Me.xtxt_profitloss_amt.ReadOnly = True
        Me.xtxt_profitloss_amt.Size = New System.Drawing.Size(191, 24)
        Me.xtxt_profitloss_amt.TabIndex = 23
        Me.xtxt_profitloss_amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_profitloss_rate
        '
        Me.xtxt_profitloss_rate.BackColor = System.Drawing.Color.Beige
        Me.xtxt_profitloss_rate.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xtxt_profitloss_rate.ForeColor = System.Drawing.Color.Green
        Me.xtxt_profitloss_rate.Location = New System.Drawing.Point(17, 330)
        Me.xtxt_profitloss_rate.Name = "xtxt_profitloss_rate"
        Me.xtxt_profitloss_rate.ReadOnly = True
        Me.xtxt_profitloss_rate.Size = New System.Drawing.Size(191, 23)
        Me.xtxt_profitloss_rate.TabIndex = 22
        Me.xtxt_profitloss_rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_market_price
        '
        Me.xtxt_market_price.BackColor = System.Drawing.Color.Beige
        Me.xtxt_market_price.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xtxt_market_price.ForeColor = System.Drawing.Color.Green
        Me.xtxt_market_price.Location = New System.Drawing.Point(17, 300)
        Me.xtxt_market_price.Name = "xtxt_market_price"
        Me.xtxt_market_price.ReadOnly = True
        Me.xtxt_market_price.Size = New System.Drawing.Size(191, 23)
        Me.xtxt_market_price.TabIndex = 21
        Me.xtxt_market_price.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_last_price
        '
        Me.xtxt_last_price.BackColor = System.Drawing.Color.FloralWhite
        Me.xtxt_last_price.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtxt_last_price.ForeColor = System.Drawing.Color.Green
        Me.xtxt_last_price.Location = New System.Drawing.Point(17, 269)
        Me.xtxt_last_price.Name = "xtxt_last_price"
        Me.xtxt_last_price.ReadOnly = True
        Me.xtxt_last_price.Size = New System.Drawing.Size(191, 24)
        Me.xtxt_last_price.TabIndex = 20
        Me.xtxt_last_price.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_net_amt
        '
        Me.xtxt_net_amt.BackColor = System.Drawing.Color.Beige
        Me.xtxt_net_amt.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xtxt_net_amt.ForeColor = System.Drawing.Color.Green
        Me.xtxt_net_amt.Location = New System.Drawing.Point(17, 240)
        Me.xtxt_net_amt.Name = "xtxt_net_amt"
        Me.xtxt_net_amt.ReadOnly = True
        Me.xtxt_net_amt.Size = New System.Drawing.Size(191, 23)
        Me.xtxt_net_amt.TabIndex = 19
        Me.xtxt_net_amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_rate_amt
        '
        Me.xtxt_rate_amt.BackColor = System.Drawing.Color.Beige
        Me.xtxt_rate_amt.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xtxt_rate_amt.ForeColor = System.Drawing.Color.Green
        Me.xtxt_rate_amt.Location = New System.Drawing.Point(17, 211)
        Me.xtxt_rate_amt.Name = "xtxt_rate_amt"
        Me.xtxt_rate_amt.ReadOnly = True
        Me.xtxt_rate_amt.Size = New System.Drawing.Size(191, 23)
        Me.xtxt_rate_amt.TabIndex = 18
        Me.xtxt_rate_amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_total_price
        '
        Me.xtxt_total_price.BackColor = System.Drawing.Color.Beige
        Me.xtxt_total_price.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtxt_total_price.ForeColor = System.Drawing.Color.Green
        Me.xtxt_total_price.Location = New System.Drawing.Point(17, 180)
        Me.xtxt_total_price.Name = "xtxt_total_price"
        Me.xtxt_total_price.ReadOnly = True
        Me.xtxt_total_price.Size = New System.Drawing.Size(191, 24)
        Me.xtxt_total_price.TabIndex = 17
        Me.xtxt_total_price.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_buy_price
        '
        Me.xtxt_buy_price.BackColor = System.Drawing.Color.FloralWhite
        Me.xtxt_buy_price.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtxt_buy_price.ForeColor = System.Drawing.Color.Green
        Me.xtxt_buy_price.Location = New System.Drawing.Point(17, 149)
        Me.xtxt_buy_price.Name = "xtxt_buy_price"
        Me.xtxt_buy_price.ReadOnly = True
        Me.xtxt_buy_price.Size = New System.Drawing.Size(191, 24)
        Me.xtxt_buy_price.TabIndex = 16
        Me.xtxt_buy_price.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_qty_inhand
        '
        Me.xtxt_qty_inhand.BackColor = System.Drawing.Color.FloralWhite
        Me.xtxt_qty_inhand.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtxt_qty_inhand.ForeColor = System.Drawing.Color.Green
        Me.xtxt_qty_inhand.Location = New System.Drawing.Point(17, 119)
        Me.xtxt_qty_inhand.Name = "xtxt_qty_inhand"
        Me.xtxt_qty_inhand.ReadOnly = True
        Me.xtxt_qty_inhand.Size = New System.Drawing.Size(191, 24)
        Me.xtxt_qty_inhand.TabIndex = 15
        Me.xtxt_qty_inhand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_comp_name
        '
        Me.xtxt_comp_name.BackColor = System.Drawing.Color.Beige
        Me.xtxt_comp_name.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xtxt_comp_name.ForeColor = System.Drawing.Color.Green
        Me.xtxt_comp_name.Location = New System.Drawing.Point(17, 90)
        Me.xtxt_comp_name.Name = "xtxt_comp_name"
        Me.xtxt_comp_name.ReadOnly = True
        Me.xtxt_comp_name.Size = New System.Drawing.Size(191, 23)
        Me.xtxt_comp_name.TabIndex = 14
        Me.xtxt_comp_name.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_comp_code
        '
        Me.xtxt_comp_code.BackColor = System.Drawing.Color.Beige
        Me.xtxt_comp_code.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xtxt_comp_code.ForeColor = System.Drawing.Color.Green
        Me.xtxt_comp_code.Location = New System.Drawing.Point(17, 61)
        Me.xtxt_comp_code.Name = "xtxt_comp_code"
        Me.xtxt_comp_code.ReadOnly = True
        Me.xtxt_comp_code.Size = New System.Drawing.Size(191, 23)
        Me.xtxt_comp_code.TabIndex = 13
        Me.xtxt_comp_code.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'xtxt_date
        '
        Me.xtxt_date.BackColor = System.Drawing.Color.Beige
        Me.xtxt_date.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.xtxt_date.ForeColor = System.Drawing.Color.Green
        Me.xtxt_date.Location = New System.Drawing.Point(17, 32)
        Me.xtxt_date.Name = "xtxt_date"
        Me.xtxt_date.ReadOnly = True
        Me.xtxt_date.Size = New System.Drawing.Size(191, 23)
        Me.xtxt_date.TabIndex = 12
        Me.xtxt_date.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.Maroon
        Me.Label19.Location = New System.Drawing.Point(214, 366)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 15)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "مبلغ الربح/الخساره:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(214, 336)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 15)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "نسبه الربح/الخساره:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Location = New System.Drawing.Point(214, 306)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 15)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "القيمه السوقيه:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(214, 274)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "آخر سعر:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(214, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 15)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "رمز الشركه:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(214, 246)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "صافي الشراء:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(214, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "أسم الشركه:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(214, 185)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "أجمالي الشراء:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(214, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 15)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "عمولة الشراء:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(214, 153)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "سعر شراء السهم:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(214, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "الأسهم المملوكه:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(214, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "تاريغ الشراء:"
        '
        'LV_SALE
        '
        Me.LV_SALE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LV_SALE.FullRowSelect = True
        Me.LV_SALE.GridLines = True
        Me.LV_SALE.HideSelection = False
        Me.LV_SALE.Location = New System.Drawing.Point(10, 17)
        Me.LV_SALE.MultiSelect = False
        Me.LV_SALE.Name = "LV_SALE"
        Me.LV_SALE.RightToLeftLayout = True
        Me.LV_SALE.Size = New System.Drawing.Size(399, 174)
        Me.LV_SALE.TabIndex = 4
        Me.LV_SALE.UseCompatibleStateImageBehavior = False
        Me.LV_SALE.View = System.Windows.Forms.View.Details
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_net)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.rb_mincom_amt)
        Me.GroupBox1.Controls.Add(Me.rb_bank)
        Me.GroupBox1.Controls.Add(Me.TXT_DATE)
        Me.GroupBox1.Controls.Add(Me.TXT_RATE)
        Me.GroupBox1.Controls.Add(Me.TXT_PRICE)
        Me.GroupBox1.Controls.Add(Me.TXT_QTY)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(417, 170)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "بيانات البيع"
        '
        'rb_net
        '
        Me.rb_net.AutoSize = True
        Me.rb_net.Checked = True
        Me.rb_net.Location = New System.Drawing.Point(30, 67)
        Me.rb_net.Name = "rb_net"
        Me.rb_net.Size = New System.Drawing.Size(159, 20)
        Me.rb_net.TabIndex = 27
        Me.rb_net.TabStop = True
        Me.rb_net.Text = "حساب العموله من نسبة الشبكه"
        Me.rb_net.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(117, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 16)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "حساب عمولة:"
        '
        'rb_mincom_amt
        '
        Me.rb_mincom_amt.AutoSize = True
        Me.rb_mincom_amt.Location = New System.Drawing.Point(3, 107)
        Me.rb_mincom_amt.Name = "rb_mincom_amt"
        Me.rb_mincom_amt.Size = New System.Drawing.Size(186, 20)
        Me.rb_mincom_amt.TabIndex = 29
        Me.rb_mincom_amt.TabStop = True
        Me.rb_mincom_amt.Text = "حساب العمولة من  أقل مبلغ للعموله"
        Me.rb_mincom_amt.UseVisualStyleBackColor = True
        '
        'rb_bank
        '
        Me.rb_bank.AutoSize = True
        Me.rb_bank.Location = New System.Drawing.Point(37, 87)
        Me.rb_bank.Name = "rb_bank"
        Me.rb_bank.Size = New System.Drawing.Size(152, 20)
        Me.rb_bank.TabIndex = 28
        Me.rb_bank.Text = "حساب العموله من نسبة البنك"
        Me.rb_bank.UseVisualStyleBackColor = True
        '
        'TXT_DATE
        '
        Me.TXT_DATE.CustomFormat = "dd/MM/yyyy"
        Me.TXT_DATE.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TXT_DATE.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TXT_DATE.Location = New System.Drawing.Point(207, 37)
        Me.TXT_DATE.Name = "TXT_DATE"
        Me.TXT_DATE.RightToLeftLayout = True
        Me.TXT_DATE.Size = New System.Drawing.Size(125, 21)
        Me.TXT_DATE.TabIndex = 8
        '
        'TXT_RATE
        '
        Me.TXT_RATE.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TXT_RATE.Location = New System.Drawing.Point(207, 114)
        Me.TXT_RATE.Name = "TXT_RATE"
        Me.TXT_RATE.Size = New System.Drawing.Size(125, 21)
        Me.TXT_RATE.TabIndex = 7
        Me.TXT_RATE.Text = "0.0012"
        '
        'TXT_PRICE
        '
        Me.TXT_PRICE.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TXT_PRICE.Location = New System.Drawing.Point(207, 87)
        Me.TXT_PRICE.Name = "TXT_PRICE"
        Me.TXT_PRICE.Size = New System.Drawing.Size(125, 21)
        Me.TXT_PRICE.TabIndex = 6
        '
        'TXT_QTY
        '
        Me.TXT_QTY.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.TXT_QTY.Location = New System.Drawing.Point(207, 62)
        Me.TXT_QTY.Name = "TXT_QTY"
        Me.TXT_QTY.Size = New System.Drawing.Size(125, 21)
        Me.TXT_QTY.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(340, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "نسبة العموله:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(340, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "سعر البيع:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(340, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "عدد الأسهم:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(340, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "تاريخ البيع:"
        '
        'BTN_SAVE
        '
        Me.BTN_SAVE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BTN_SAVE.Location = New System.Drawing.Point(316, 189)
        Me.BTN_SAVE.Name = "BTN_SAVE"
        Me.BTN_SAVE.Size = New System.Drawing.Size(86, 28)
        Me.BTN_SAVE.TabIndex = 0
        Me.BTN_SAVE.Text = "حفظ بيانات البيع"
        Me.BTN_SAVE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BTN_SAVE.UseVisualStyleBackColor = True
        '
        'BTN_EDIT
        '
        Me.BTN_EDIT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BTN_EDIT.Location = New System.Drawing.Point(126, 189)
        Me.BTN_EDIT.Name = "BTN_EDIT"
        Me.BTN_EDIT.Size = New System.Drawing.Size(86, 28)
        Me.BTN_EDIT.TabIndex = 6
        Me.BTN_EDIT.Text = "تعديل بيانات البيع"
        Me.BTN_EDIT.UseVisualStyleBackColor = True
        '
        'BTN_DELETE
        '
        Me.BTN_DELETE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BTN_DELETE.Location = New System.Drawing.Point(221, 189)
        Me.BTN_DELETE.Name = "BTN_DELETE"
        Me.BTN_DELETE.Size = New System.Drawing.Size(86, 28)
        Me.BTN_DELETE.TabIndex = 7
        Me.BTN_DELETE.Text = "حذف بيانات البيع"
        Me.BTN_DELETE.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LV_SALE)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 229)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(417, 198)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "بيانات عمليات البيع السابقه"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnExit.Location = New System.Drawing.Point(31, 189)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(86, 28)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "خــروج"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'TABMain
        '
        Me.TABMain.Controls.Add(Me.TP1_Sale)
        Me.TABMain.Controls.Add(Me.TP2_Help)
        Me.TABMain.Location = New System.Drawing.Point(2, 56)
        Me.TABMain.Name = "TABMain"
        Me.TABMain.RightToLeftLayout = True
        Me.TABMain.SelectedIndex = 0
        Me.TABMain.Size = New System.Drawing.Size(783, 461)
        Me.TABMain.TabIndex = 10
        '
        'TP1_Sale
        '
        Me.TP1_Sale.Controls.Add(Me.GroupBox1)
        Me.TP1_Sale.Controls.Add(Me.TAB_MAIN)
        Me.TP1_Sale.Controls.Add(Me.btnExit)
        Me.TP1_Sale.Controls.Add(Me.BTN_SAVE)
        Me.TP1_Sale.Controls.Add(Me.GroupBox2)
        Me.TP1_Sale.Controls.Add(Me.BTN_EDIT)
        Me.TP1_Sale.Controls.Add(Me.BTN_DELETE)
        Me.TP1_Sale.Location = New System.Drawing.Point(4, 24)
        Me.TP1_Sale.Name = "TP1_Sale"
        Me.TP1_Sale.Padding = New System.Windows.Forms.Padding(3)
        Me.TP1_Sale.Size = New System.Drawing.Size(775, 433)
        Me.TP1_Sale.TabIndex = 1
        Me.TP1_Sale.Text = "بيع الأسهم"
        Me.TP1_Sale.UseVisualStyleBackColor = True
        '
        'TP2_Help
        '
        Me.TP2_Help.Controls.Add(Me.wb_hlpSale)
        Me.TP2_Help.Location = New System.Drawing.Point(4, 24)
        Me.TP2_Help.Name = "TP2_Help"
        Me.TP2_Help.Size = New System.Drawing.Size(775, 433)
        Me.TP2_Help.TabIndex = 2
        Me.TP2_Help.Text = "مساعده"
        Me.TP2_Help.UseVisualStyleBackColor = True
        '
        'wb_hlpSale
        '
        Me.wb_hlpSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb_hlpSale.Location = New System.Drawing.Point(0, 0)
        Me.wb_hlpSale.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb_hlpSale.Name = "wb_hlpSale"
        Me.wb_hlpSale.Size = New System.Drawing.Size(775, 433)
        Me.wb_hlpSale.TabIndex = 0
        '
        'frmSale
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(786, 542)
        Me.Controls.Add(Me.TABMain)
        Me.Controls.Add(Me.ss_main)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSale"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "بيع أسهم"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ss_main.ResumeLayout(False)
        Me.ss_main.PerformLayout()
        Me.TAB_MAIN.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
        Me.TP_2.ResumeLayout(False)
        Me.TP_2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TABMain.ResumeLayout(False)
        Me.TP1_Sale.ResumeLayout(False)
        Me.TP2_Help.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ss_main As System.Windows.Forms.StatusStrip
    Friend WithEvents ssl_msg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LV_MYARROWS As System.Windows.Forms.ListView
    Friend WithEvents TAB_MAIN As System.Windows.Forms.TabControl
    Friend WithEvents TP_1 As System.Windows.Forms.TabPage
    Friend WithEvents TP_2 As System.Windows.Forms.TabPage
    Friend WithEvents LV_SALE As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_SAVE As System.Windows.Forms.Button
    Friend WithEvents BTN_EDIT As System.Windows.Forms.Button
    Friend WithEvents BTN_DELETE As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXT_RATE As System.Windows.Forms.TextBox
    Friend WithEvents TXT_PRICE As System.Windows.Forms.TextBox
    Friend WithEvents TXT_QTY As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents xtxt_date As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_profitloss_amt As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_profitloss_rate As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_market_price As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_last_price As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_net_amt As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_rate_amt As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_total_price As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_buy_price As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_qty_inhand As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_comp_name As System.Windows.Forms.TextBox
    Friend WithEvents xtxt_comp_code As System.Windows.Forms.TextBox
    Friend WithEvents TXT_DATE As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents rb_net As System.Windows.Forms.RadioButton
    Friend WithEvents rb_mincom_amt As System.Windows.Forms.RadioButton
    Friend WithEvents rb_bank As System.Windows.Forms.RadioButton
    Friend WithEvents LV_ACCOUNTS As System.Windows.Forms.ListView
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TABMain As System.Windows.Forms.TabControl
    Friend WithEvents TP1_Sale As System.Windows.Forms.TabPage
    Friend WithEvents TP2_Help As System.Windows.Forms.TabPage
    Friend WithEvents wb_hlpSale As System.Windows.Forms.WebBrowser
    Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
End Class
