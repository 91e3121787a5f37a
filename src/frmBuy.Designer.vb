<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuy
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
        Me.components = New System.ComponentModel.Container
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_date = New System.Windows.Forms.DateTimePicker
        Me.txt_totalprice = New System.Windows.Forms.TextBox
        Me.txt_stockprice = New System.Windows.Forms.TextBox
        Me.txt_balance = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_qty = New System.Windows.Forms.TextBox
        Me.txt_price = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_rate = New System.Windows.Forms.TextBox
        Me.ss_msg = New System.Windows.Forms.StatusStrip
        Me.SSL_Msg = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lnkHelp = New System.Windows.Forms.LinkLabel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_Comp_Name = New System.Windows.Forms.TextBox
        Me.txt_Comp_Code = New System.Windows.Forms.TextBox
        Me.txt_Account = New System.Windows.Forms.TextBox
        Me.TS_BUY = New System.Windows.Forms.ToolStrip
        Me.ADD_RECORD = New System.Windows.Forms.ToolStripButton
        Me.SAVE_RECORD = New System.Windows.Forms.ToolStripButton
        Me.EXIT_WINDOW = New System.Windows.Forms.ToolStripButton
        Me.LV_ACCOUNTS = New System.Windows.Forms.ListView
        Me.LV_ARROWS = New System.Windows.Forms.ListView
        Me.Label11 = New System.Windows.Forms.Label
        Me.label12 = New System.Windows.Forms.Label
        Me.rb_net = New System.Windows.Forms.RadioButton
        Me.rb_bank = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txt_rate_amt = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.rb_mincom_amt = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TTBUY = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TP1_Buy = New System.Windows.Forms.TabPage
        Me.TP2_Help = New System.Windows.Forms.TabPage
        Me.hlpBrowser = New System.Windows.Forms.WebBrowser
        Me.ss_msg.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TS_BUY.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP1_Buy.SuspendLayout()
        Me.TP2_Help.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(233, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "الكميه"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(205, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "سعر الشراء"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(210, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "تاريخ اليوم"
        '
        'txt_date
        '
        Me.txt_date.CustomFormat = "MM/dd/yyyy"
        Me.txt_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_date.Location = New System.Drawing.Point(16, 18)
        Me.txt_date.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_date.Name = "txt_date"
        Me.txt_date.RightToLeftLayout = True
        Me.txt_date.Size = New System.Drawing.Size(176, 20)
        Me.txt_date.TabIndex = 0
        '
        'txt_totalprice
        '
        Me.txt_totalprice.BackColor = System.Drawing.Color.Cornsilk
        Me.txt_totalprice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_totalprice.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_totalprice.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.txt_totalprice.Location = New System.Drawing.Point(14, 131)
        Me.txt_totalprice.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_totalprice.Name = "txt_totalprice"
        Me.txt_totalprice.ReadOnly = True
        Me.txt_totalprice.Size = New System.Drawing.Size(176, 23)
        Me.txt_totalprice.TabIndex = 5
        Me.txt_totalprice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_stockprice
        '
        Me.txt_stockprice.BackColor = System.Drawing.Color.Cornsilk
        Me.txt_stockprice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_stockprice.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_stockprice.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.txt_stockprice.Location = New System.Drawing.Point(14, 104)
        Me.txt_stockprice.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_stockprice.Name = "txt_stockprice"
        Me.txt_stockprice.ReadOnly = True
        Me.txt_stockprice.Size = New System.Drawing.Size(176, 23)
        Me.txt_stockprice.TabIndex = 4
        Me.txt_stockprice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_balance
        '
        Me.txt_balance.BackColor = System.Drawing.Color.Cornsilk
        Me.txt_balance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_balance.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_balance.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.txt_balance.Location = New System.Drawing.Point(14, 77)
        Me.txt_balance.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_balance.Name = "txt_balance"
        Me.txt_balance.ReadOnly = True
        Me.txt_balance.Size = New System.Drawing.Size(176, 23)
        Me.txt_balance.TabIndex = 3
        Me.txt_balance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label8.Location = New System.Drawing.Point(196, 132)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "أجمالي الشراء:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label7.Location = New System.Drawing.Point(196, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "القوه الشرائيه:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label6.Location = New System.Drawing.Point(196, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "سعر السهم:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_qty
        '
        Me.txt_qty.Location = New System.Drawing.Point(16, 43)
        Me.txt_qty.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_qty.Name = "txt_qty"
        Me.txt_qty.Size = New System.Drawing.Size(176, 20)
        Me.txt_qty.TabIndex = 1
        '
        'txt_price
        '
        Me.txt_price.Location = New System.Drawing.Point(16, 68)
        Me.txt_price.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_price.Name = "txt_price"
        Me.txt_price.Size = New System.Drawing.Size(176, 20)
        Me.txt_price.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(201, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "نسبة العموله"
        '
        'txt_rate
        '
        Me.txt_rate.Location = New System.Drawing.Point(16, 92)
        Me.txt_rate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_rate.Name = "txt_rate"
        Me.txt_rate.Size = New System.Drawing.Size(176, 20)
        Me.txt_rate.TabIndex = 3
        '
        'ss_msg
        '
        Me.ss_msg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ss_msg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SSL_Msg})
        Me.ss_msg.Location = New System.Drawing.Point(0, 478)
        Me.ss_msg.Name = "ss_msg"
        Me.ss_msg.Padding = New System.Windows.Forms.Padding(12, 0, 1, 0)
        Me.ss_msg.Size = New System.Drawing.Size(716, 22)
        Me.ss_msg.TabIndex = 16
        Me.ss_msg.Text = "StatusStrip1"
        '
        'SSL_Msg
        '
        Me.SSL_Msg.ForeColor = System.Drawing.Color.Red
        Me.SSL_Msg.Name = "SSL_Msg"
        Me.SSL_Msg.RightToLeftAutoMirrorImage = True
        Me.SSL_Msg.Size = New System.Drawing.Size(0, 17)
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.thin_head
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.lnkHelp)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(716, 44)
        Me.Panel1.TabIndex = 17
        '
        'lnkHelp
        '
        Me.lnkHelp.AutoSize = True
        Me.lnkHelp.BackColor = System.Drawing.Color.Transparent
        Me.lnkHelp.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lnkHelp.ForeColor = System.Drawing.Color.White
        Me.lnkHelp.LinkColor = System.Drawing.Color.White
        Me.lnkHelp.Location = New System.Drawing.Point(14, 15)
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.Size = New System.Drawing.Size(44, 16)
        Me.lnkHelp.TabIndex = 1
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
        Me.Label10.Location = New System.Drawing.Point(598, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 22)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "شــــراء أسهم"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label13.Location = New System.Drawing.Point(196, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "أسم الشركه:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label1.Location = New System.Drawing.Point(196, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "رقم المحفظه:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Comp_Name
        '
        Me.txt_Comp_Name.BackColor = System.Drawing.Color.Cornsilk
        Me.txt_Comp_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Comp_Name.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_Comp_Name.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.txt_Comp_Name.Location = New System.Drawing.Point(14, 48)
        Me.txt_Comp_Name.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_Comp_Name.Name = "txt_Comp_Name"
        Me.txt_Comp_Name.ReadOnly = True
        Me.txt_Comp_Name.Size = New System.Drawing.Size(124, 23)
        Me.txt_Comp_Name.TabIndex = 19
        Me.txt_Comp_Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Comp_Code
        '
        Me.txt_Comp_Code.BackColor = System.Drawing.Color.Cornsilk
        Me.txt_Comp_Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Comp_Code.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_Comp_Code.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.txt_Comp_Code.Location = New System.Drawing.Point(141, 48)
        Me.txt_Comp_Code.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_Comp_Code.Name = "txt_Comp_Code"
        Me.txt_Comp_Code.ReadOnly = True
        Me.txt_Comp_Code.Size = New System.Drawing.Size(49, 23)
        Me.txt_Comp_Code.TabIndex = 18
        Me.txt_Comp_Code.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Account
        '
        Me.txt_Account.BackColor = System.Drawing.Color.Cornsilk
        Me.txt_Account.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Account.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_Account.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.txt_Account.Location = New System.Drawing.Point(14, 19)
        Me.txt_Account.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_Account.Name = "txt_Account"
        Me.txt_Account.ReadOnly = True
        Me.txt_Account.Size = New System.Drawing.Size(176, 23)
        Me.txt_Account.TabIndex = 17
        Me.txt_Account.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TS_BUY
        '
        Me.TS_BUY.AutoSize = False
        Me.TS_BUY.BackgroundImage = My.Resources.Resources.GreanHeader3
        Me.TS_BUY.Dock = System.Windows.Forms.DockStyle.Left
        Me.TS_BUY.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TS_BUY.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS_BUY.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ADD_RECORD, Me.SAVE_RECORD, Me.EXIT_WINDOW})
        Me.TS_BUY.Location = New System.Drawing.Point(0, 44)
        Me.TS_BUY.Name = "TS_BUY"
        Me.TS_BUY.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TS_BUY.Size = New System.Drawing.Size(51, 434)
        Me.TS_BUY.TabIndex = 0
        '
        'ADD_RECORD
        '
        Me.ADD_RECORD.ForeColor = System.Drawing.Color.Black
        Me.ADD_RECORD.Image = My.Resources.Resources.Add_Records
        Me.ADD_RECORD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ADD_RECORD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ADD_RECORD.Name = "ADD_RECORD"
        Me.ADD_RECORD.RightToLeftAutoMirrorImage = True
        Me.ADD_RECORD.Size = New System.Drawing.Size(49, 52)
        Me.ADD_RECORD.Text = "شراء"
        Me.ADD_RECORD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ADD_RECORD.ToolTipText = "عملية شراء جديده"
        '
        'SAVE_RECORD
        '
        Me.SAVE_RECORD.Image = My.Resources.Resources.Save_Record
        Me.SAVE_RECORD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SAVE_RECORD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SAVE_RECORD.Name = "SAVE_RECORD"
        Me.SAVE_RECORD.RightToLeftAutoMirrorImage = True
        Me.SAVE_RECORD.Size = New System.Drawing.Size(49, 52)
        Me.SAVE_RECORD.Text = "حفظ"
        Me.SAVE_RECORD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SAVE_RECORD.ToolTipText = "حفظ بيانات الشراء"
        '
        'EXIT_WINDOW
        '
        Me.EXIT_WINDOW.Image = My.Resources.Resources.Exit_Win
        Me.EXIT_WINDOW.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EXIT_WINDOW.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EXIT_WINDOW.Name = "EXIT_WINDOW"
        Me.EXIT_WINDOW.RightToLeftAutoMirrorImage = True
        Me.EXIT_WINDOW.Size = New System.Drawing.Size(49, 52)
        Me.EXIT_WINDOW.Text = "خروج"
        Me.EXIT_WINDOW.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.EXIT_WINDOW.ToolTipText = "خروج"
        '
        'LV_ACCOUNTS
        '
        Me.LV_ACCOUNTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LV_ACCOUNTS.FullRowSelect = True
        Me.LV_ACCOUNTS.GridLines = True
        Me.LV_ACCOUNTS.HideSelection = False
        Me.LV_ACCOUNTS.Location = New System.Drawing.Point(300, 33)
        Me.LV_ACCOUNTS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LV_ACCOUNTS.MultiSelect = False
        Me.LV_ACCOUNTS.Name = "LV_ACCOUNTS"
        Me.LV_ACCOUNTS.RightToLeftLayout = True
        Me.LV_ACCOUNTS.ShowItemToolTips = True
        Me.LV_ACCOUNTS.Size = New System.Drawing.Size(340, 97)
        Me.LV_ACCOUNTS.TabIndex = 6
        Me.LV_ACCOUNTS.UseCompatibleStateImageBehavior = False
        Me.LV_ACCOUNTS.View = System.Windows.Forms.View.Details
        '
        'LV_ARROWS
        '
        Me.LV_ARROWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LV_ARROWS.FullRowSelect = True
        Me.LV_ARROWS.GridLines = True
        Me.LV_ARROWS.HideSelection = False
        Me.LV_ARROWS.Location = New System.Drawing.Point(303, 161)
        Me.LV_ARROWS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LV_ARROWS.MultiSelect = False
        Me.LV_ARROWS.Name = "LV_ARROWS"
        Me.LV_ARROWS.RightToLeftLayout = True
        Me.LV_ARROWS.ShowItemToolTips = True
        Me.LV_ARROWS.Size = New System.Drawing.Size(340, 225)
        Me.LV_ARROWS.TabIndex = 7
        Me.LV_ARROWS.UseCompatibleStateImageBehavior = False
        Me.LV_ARROWS.View = System.Windows.Forms.View.Details
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(552, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 16)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "أختار رقم المحفظه"
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.label12.Location = New System.Drawing.Point(579, 143)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(67, 16)
        Me.label12.TabIndex = 23
        Me.label12.Text = "أختار الشركه"
        '
        'rb_net
        '
        Me.rb_net.AutoSize = True
        Me.rb_net.Checked = True
        Me.rb_net.Location = New System.Drawing.Point(18, 145)
        Me.rb_net.Name = "rb_net"
        Me.rb_net.Size = New System.Drawing.Size(174, 17)
        Me.rb_net.TabIndex = 4
        Me.rb_net.TabStop = True
        Me.rb_net.Text = "حساب العموله من نسبة الشبكه"
        Me.rb_net.UseVisualStyleBackColor = True
        '
        'rb_bank
        '
        Me.rb_bank.AutoSize = True
        Me.rb_bank.Location = New System.Drawing.Point(29, 165)
        Me.rb_bank.Name = "rb_bank"
        Me.rb_bank.Size = New System.Drawing.Size(163, 17)
        Me.rb_bank.TabIndex = 5
        Me.rb_bank.Text = "حساب العموله من نسبة البنك"
        Me.rb_bank.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(195, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "حساب عمولة:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_net)
        Me.GroupBox1.Controls.Add(Me.txt_rate_amt)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.rb_mincom_amt)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.rb_bank)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txt_rate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txt_price)
        Me.GroupBox1.Controls.Add(Me.txt_qty)
        Me.GroupBox1.Controls.Add(Me.txt_date)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(277, 209)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        '
        'txt_rate_amt
        '
        Me.txt_rate_amt.Enabled = False
        Me.txt_rate_amt.Location = New System.Drawing.Point(16, 117)
        Me.txt_rate_amt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txt_rate_amt.Name = "txt_rate_amt"
        Me.txt_rate_amt.Size = New System.Drawing.Size(176, 20)
        Me.txt_rate_amt.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(204, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 16)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "مبلغ العموله"
        '
        'rb_mincom_amt
        '
        Me.rb_mincom_amt.AutoSize = True
        Me.rb_mincom_amt.Location = New System.Drawing.Point(1, 185)
        Me.rb_mincom_amt.Name = "rb_mincom_amt"
        Me.rb_mincom_amt.Size = New System.Drawing.Size(191, 17)
        Me.rb_mincom_amt.TabIndex = 6
        Me.rb_mincom_amt.TabStop = True
        Me.rb_mincom_amt.Text = "حساب العمولة من  أقل مبلغ للعموله"
        Me.rb_mincom_amt.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txt_Comp_Name)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txt_Comp_Code)
        Me.GroupBox2.Controls.Add(Me.txt_Account)
        Me.GroupBox2.Controls.Add(Me.txt_balance)
        Me.GroupBox2.Controls.Add(Me.txt_stockprice)
        Me.GroupBox2.Controls.Add(Me.txt_totalprice)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 220)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 166)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TP1_Buy)
        Me.TabControl1.Controls.Add(Me.TP2_Help)
        Me.TabControl1.Location = New System.Drawing.Point(53, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(661, 430)
        Me.TabControl1.TabIndex = 29
        '
        'TP1_Buy
        '
        Me.TP1_Buy.Controls.Add(Me.LV_ACCOUNTS)
        Me.TP1_Buy.Controls.Add(Me.label12)
        Me.TP1_Buy.Controls.Add(Me.GroupBox1)
        Me.TP1_Buy.Controls.Add(Me.Label11)
        Me.TP1_Buy.Controls.Add(Me.GroupBox2)
        Me.TP1_Buy.Controls.Add(Me.LV_ARROWS)
        Me.TP1_Buy.Location = New System.Drawing.Point(4, 22)
        Me.TP1_Buy.Name = "TP1_Buy"
        Me.TP1_Buy.Padding = New System.Windows.Forms.Padding(3)
        Me.TP1_Buy.Size = New System.Drawing.Size(653, 404)
        Me.TP1_Buy.TabIndex = 0
        Me.TP1_Buy.Text = "شراء أسهم"
        Me.TP1_Buy.UseVisualStyleBackColor = True
        '
        'TP2_Help
        '
        Me.TP2_Help.Controls.Add(Me.hlpBrowser)
        Me.TP2_Help.Location = New System.Drawing.Point(4, 22)
        Me.TP2_Help.Name = "TP2_Help"
        Me.TP2_Help.Padding = New System.Windows.Forms.Padding(3)
        Me.TP2_Help.Size = New System.Drawing.Size(653, 404)
        Me.TP2_Help.TabIndex = 1
        Me.TP2_Help.Text = "مساعده"
        Me.TP2_Help.UseVisualStyleBackColor = True
        '
        'hlpBrowser
        '
        Me.hlpBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hlpBrowser.Location = New System.Drawing.Point(3, 3)
        Me.hlpBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.hlpBrowser.Name = "hlpBrowser"
        Me.hlpBrowser.ScrollBarsEnabled = False
        Me.hlpBrowser.Size = New System.Drawing.Size(647, 398)
        Me.hlpBrowser.TabIndex = 0
        '
        'frmBuy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 500)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TS_BUY)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ss_msg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuy"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "شراء أسهم"
        Me.ss_msg.ResumeLayout(False)
        Me.ss_msg.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TS_BUY.ResumeLayout(False)
        Me.TS_BUY.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP1_Buy.ResumeLayout(False)
        Me.TP1_Buy.PerformLayout()
        Me.TP2_Help.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_totalprice As System.Windows.Forms.TextBox
    Friend WithEvents txt_stockprice As System.Windows.Forms.TextBox
    Friend WithEvents txt_balance As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_qty As System.Windows.Forms.TextBox
    Friend WithEvents txt_price As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_rate As System.Windows.Forms.TextBox
    Friend WithEvents ss_msg As System.Windows.Forms.StatusStrip
    Friend WithEvents SSL_Msg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ADD_RECORD As System.Windows.Forms.ToolStripButton
    Private WithEvents TS_BUY As System.Windows.Forms.ToolStrip
    Private WithEvents SAVE_RECORD As System.Windows.Forms.ToolStripButton
    Private WithEvents EXIT_WINDOW As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LV_ACCOUNTS As System.Windows.Forms.ListView
    Friend WithEvents LV_ARROWS As System.Windows.Forms.ListView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents txt_Comp_Code As System.Windows.Forms.TextBox
    Friend WithEvents txt_Account As System.Windows.Forms.TextBox
    Friend WithEvents txt_Comp_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rb_net As System.Windows.Forms.RadioButton
    Friend WithEvents rb_bank As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_mincom_amt As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_rate_amt As System.Windows.Forms.TextBox
    Friend WithEvents TTBUY As System.Windows.Forms.ToolTip
    Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP1_Buy As System.Windows.Forms.TabPage
    Friend WithEvents TP2_Help As System.Windows.Forms.TabPage
    Friend WithEvents hlpBrowser As System.Windows.Forms.WebBrowser
End Class
