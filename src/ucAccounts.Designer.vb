<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAccounts
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.LV_TRANS = New System.Windows.Forms.ListView
        Me.TAB_TRANS = New System.Windows.Forms.TabControl
        Me.TP_DEPOSIT = New System.Windows.Forms.TabPage
        Me.ddld_cat = New System.Windows.Forms.ComboBox
        Me.txtd_comment = New System.Windows.Forms.TextBox
        Me.txtd_desc = New System.Windows.Forms.TextBox
        Me.txtd_chknum = New System.Windows.Forms.TextBox
        Me.txtd_amount = New System.Windows.Forms.TextBox
        Me.txtd_date = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TP_WITHDRAWL = New System.Windows.Forms.TabPage
        Me.ddlw_cat = New System.Windows.Forms.ComboBox
        Me.txtw_comment = New System.Windows.Forms.TextBox
        Me.txtw_desc = New System.Windows.Forms.TextBox
        Me.txtw_chknum = New System.Windows.Forms.TextBox
        Me.txtw_Amount = New System.Windows.Forms.TextBox
        Me.txtw_date = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TP_TRANSFER = New System.Windows.Forms.TabPage
        Me.ddlt_To = New System.Windows.Forms.ComboBox
        Me.ddlt_From = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ddlt_cat = New System.Windows.Forms.ComboBox
        Me.txtt_comment = New System.Windows.Forms.TextBox
        Me.txtt_desc = New System.Windows.Forms.TextBox
        Me.txtt_chknum = New System.Windows.Forms.TextBox
        Me.txtt_Amount = New System.Windows.Forms.TextBox
        Me.txtt_date = New System.Windows.Forms.DateTimePicker
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LV_ACCOUNTS = New System.Windows.Forms.ListView
        Me.TAB_ACCOUNTS = New System.Windows.Forms.TabControl
        Me.TP_1 = New System.Windows.Forms.TabPage
        Me.TAB_TRANSLIST = New System.Windows.Forms.TabControl
        Me.TP_TRANSLIST = New System.Windows.Forms.TabPage
        Me.TS_TRANSLIST = New System.Windows.Forms.ToolStrip
        Me.TSB_EDIT = New System.Windows.Forms.ToolStripButton
        Me.TSB_DELETE = New System.Windows.Forms.ToolStripButton
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSB_ACCOUNTS = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_DEPOSIT = New System.Windows.Forms.ToolStripButton
        Me.TSB_WITHDRAWL = New System.Windows.Forms.ToolStripButton
        Me.TSB_TRANSFER = New System.Windows.Forms.ToolStripButton
        Me.TSB_SAVE = New System.Windows.Forms.ToolStripButton
        Me.TAB_TRANS.SuspendLayout()
        Me.TP_DEPOSIT.SuspendLayout()
        Me.TP_WITHDRAWL.SuspendLayout()
        Me.TP_TRANSFER.SuspendLayout()
        Me.TAB_ACCOUNTS.SuspendLayout()
        Me.TP_1.SuspendLayout()
        Me.TAB_TRANSLIST.SuspendLayout()
        Me.TP_TRANSLIST.SuspendLayout()
        Me.TS_TRANSLIST.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV_TRANS
        '
        Me.LV_TRANS.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LV_TRANS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_TRANS.Font = New System.Drawing.Font("Arial", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV_TRANS.FullRowSelect = True
        Me.LV_TRANS.GridLines = True
        Me.LV_TRANS.HideSelection = False
        Me.LV_TRANS.Location = New System.Drawing.Point(7, 37)
        Me.LV_TRANS.MultiSelect = False
        Me.LV_TRANS.Name = "LV_TRANS"
        Me.LV_TRANS.RightToLeftLayout = True
        Me.LV_TRANS.Size = New System.Drawing.Size(812, 186)
        Me.LV_TRANS.TabIndex = 0
        Me.LV_TRANS.UseCompatibleStateImageBehavior = False
        Me.LV_TRANS.View = System.Windows.Forms.View.Details
        '
        'TAB_TRANS
        '
        Me.TAB_TRANS.Controls.Add(Me.TP_DEPOSIT)
        Me.TAB_TRANS.Controls.Add(Me.TP_WITHDRAWL)
        Me.TAB_TRANS.Controls.Add(Me.TP_TRANSFER)
        Me.TAB_TRANS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TAB_TRANS.Location = New System.Drawing.Point(7, 54)
        Me.TAB_TRANS.Name = "TAB_TRANS"
        Me.TAB_TRANS.RightToLeftLayout = True
        Me.TAB_TRANS.SelectedIndex = 0
        Me.TAB_TRANS.Size = New System.Drawing.Size(579, 183)
        Me.TAB_TRANS.TabIndex = 1
        '
        'TP_DEPOSIT
        '
        Me.TP_DEPOSIT.BackColor = System.Drawing.Color.Transparent
        Me.TP_DEPOSIT.Controls.Add(Me.ddld_cat)
        Me.TP_DEPOSIT.Controls.Add(Me.txtd_comment)
        Me.TP_DEPOSIT.Controls.Add(Me.txtd_desc)
        Me.TP_DEPOSIT.Controls.Add(Me.txtd_chknum)
        Me.TP_DEPOSIT.Controls.Add(Me.txtd_amount)
        Me.TP_DEPOSIT.Controls.Add(Me.txtd_date)
        Me.TP_DEPOSIT.Controls.Add(Me.Label6)
        Me.TP_DEPOSIT.Controls.Add(Me.Label5)
        Me.TP_DEPOSIT.Controls.Add(Me.Label4)
        Me.TP_DEPOSIT.Controls.Add(Me.Label3)
        Me.TP_DEPOSIT.Controls.Add(Me.Label2)
        Me.TP_DEPOSIT.Controls.Add(Me.Label1)
        Me.TP_DEPOSIT.Location = New System.Drawing.Point(4, 25)
        Me.TP_DEPOSIT.Name = "TP_DEPOSIT"
        Me.TP_DEPOSIT.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_DEPOSIT.Size = New System.Drawing.Size(571, 154)
        Me.TP_DEPOSIT.TabIndex = 0
        Me.TP_DEPOSIT.Text = "إيداع"
        Me.TP_DEPOSIT.UseVisualStyleBackColor = True
        '
        'ddld_cat
        '
        Me.ddld_cat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddld_cat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddld_cat.Enabled = False
        Me.ddld_cat.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ddld_cat.FormattingEnabled = True
        Me.ddld_cat.Location = New System.Drawing.Point(239, 84)
        Me.ddld_cat.Name = "ddld_cat"
        Me.ddld_cat.Size = New System.Drawing.Size(222, 24)
        Me.ddld_cat.TabIndex = 3
        '
        'txtd_comment
        '
        Me.txtd_comment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtd_comment.Enabled = False
        Me.txtd_comment.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtd_comment.Location = New System.Drawing.Point(16, 117)
        Me.txtd_comment.Name = "txtd_comment"
        Me.txtd_comment.Size = New System.Drawing.Size(445, 22)
        Me.txtd_comment.TabIndex = 5
        '
        'txtd_desc
        '
        Me.txtd_desc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtd_desc.Enabled = False
        Me.txtd_desc.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtd_desc.Location = New System.Drawing.Point(16, 53)
        Me.txtd_desc.Name = "txtd_desc"
        Me.txtd_desc.Size = New System.Drawing.Size(445, 22)
        Me.txtd_desc.TabIndex = 2
        '
        'txtd_chknum
        '
        Me.txtd_chknum.Enabled = False
        Me.txtd_chknum.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtd_chknum.Location = New System.Drawing.Point(16, 86)
        Me.txtd_chknum.Name = "txtd_chknum"
        Me.txtd_chknum.Size = New System.Drawing.Size(110, 22)
        Me.txtd_chknum.TabIndex = 4
        '
        'txtd_amount
        '
        Me.txtd_amount.Enabled = False
        Me.txtd_amount.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtd_amount.Location = New System.Drawing.Point(16, 19)
        Me.txtd_amount.Name = "txtd_amount"
        Me.txtd_amount.Size = New System.Drawing.Size(110, 22)
        Me.txtd_amount.TabIndex = 1
        '
        'txtd_date
        '
        Me.txtd_date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtd_date.CustomFormat = "MM/dd/yyyy"
        Me.txtd_date.Enabled = False
        Me.txtd_date.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtd_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtd_date.Location = New System.Drawing.Point(239, 19)
        Me.txtd_date.Name = "txtd_date"
        Me.txtd_date.RightToLeftLayout = True
        Me.txtd_date.Size = New System.Drawing.Size(222, 22)
        Me.txtd_date.TabIndex = 0
        Me.txtd_date.Value = New Date(2006, 10, 6, 0, 0, 0, 0)
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(511, 121)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "ملاحظه:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(485, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "صنف الإيداع:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(132, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "رقم السند/الشيك:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(492, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "بيان الإيداع:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(132, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "المبلغ:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(486, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "تاريخ الإيداع:"
        '
        'TP_WITHDRAWL
        '
        Me.TP_WITHDRAWL.Controls.Add(Me.ddlw_cat)
        Me.TP_WITHDRAWL.Controls.Add(Me.txtw_comment)
        Me.TP_WITHDRAWL.Controls.Add(Me.txtw_desc)
        Me.TP_WITHDRAWL.Controls.Add(Me.txtw_chknum)
        Me.TP_WITHDRAWL.Controls.Add(Me.txtw_Amount)
        Me.TP_WITHDRAWL.Controls.Add(Me.txtw_date)
        Me.TP_WITHDRAWL.Controls.Add(Me.Label7)
        Me.TP_WITHDRAWL.Controls.Add(Me.Label8)
        Me.TP_WITHDRAWL.Controls.Add(Me.Label9)
        Me.TP_WITHDRAWL.Controls.Add(Me.Label10)
        Me.TP_WITHDRAWL.Controls.Add(Me.Label11)
        Me.TP_WITHDRAWL.Controls.Add(Me.Label12)
        Me.TP_WITHDRAWL.Location = New System.Drawing.Point(4, 25)
        Me.TP_WITHDRAWL.Name = "TP_WITHDRAWL"
        Me.TP_WITHDRAWL.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_WITHDRAWL.Size = New System.Drawing.Size(571, 154)
        Me.TP_WITHDRAWL.TabIndex = 1
        Me.TP_WITHDRAWL.Text = "سحب"
        Me.TP_WITHDRAWL.UseVisualStyleBackColor = True
        '
        'ddlw_cat
        '
        Me.ddlw_cat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddlw_cat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlw_cat.Enabled = False
        Me.ddlw_cat.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ddlw_cat.FormattingEnabled = True
        Me.ddlw_cat.Location = New System.Drawing.Point(239, 84)
        Me.ddlw_cat.Name = "ddlw_cat"
        Me.ddlw_cat.Size = New System.Drawing.Size(222, 24)
        Me.ddlw_cat.TabIndex = 3
        '
        'txtw_comment
        '
        Me.txtw_comment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtw_comment.Enabled = False
        Me.txtw_comment.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtw_comment.Location = New System.Drawing.Point(16, 117)
        Me.txtw_comment.Name = "txtw_comment"
        Me.txtw_comment.Size = New System.Drawing.Size(445, 22)
        Me.txtw_comment.TabIndex = 5
        '
        'txtw_desc
        '
        Me.txtw_desc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtw_desc.Enabled = False
        Me.txtw_desc.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtw_desc.Location = New System.Drawing.Point(16, 53)
        Me.txtw_desc.Name = "txtw_desc"
        Me.txtw_desc.Size = New System.Drawing.Size(445, 22)
        Me.txtw_desc.TabIndex = 2
        '
        'txtw_chknum
        '
        Me.txtw_chknum.Enabled = False
        Me.txtw_chknum.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtw_chknum.Location = New System.Drawing.Point(16, 86)
        Me.txtw_chknum.Name = "txtw_chknum"
        Me.txtw_chknum.Size = New System.Drawing.Size(110, 22)
        Me.txtw_chknum.TabIndex = 4
        '
        'txtw_Amount
        '
        Me.txtw_Amount.Enabled = False
        Me.txtw_Amount.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtw_Amount.Location = New System.Drawing.Point(16, 19)
        Me.txtw_Amount.Name = "txtw_Amount"
        Me.txtw_Amount.Size = New System.Drawing.Size(110, 22)
        Me.txtw_Amount.TabIndex = 1
        '
        'txtw_date
        '
        Me.txtw_date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtw_date.CustomFormat = "MM/dd/yyyy"
        Me.txtw_date.Enabled = False
        Me.txtw_date.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtw_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtw_date.Location = New System.Drawing.Point(239, 19)
        Me.txtw_date.Name = "txtw_date"
        Me.txtw_date.RightToLeftLayout = True
        Me.txtw_date.Size = New System.Drawing.Size(222, 22)
        Me.txtw_date.TabIndex = 0
        Me.txtw_date.Value = New Date(2006, 10, 6, 0, 0, 0, 0)
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(511, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "ملاحظه:"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(485, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 16)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "صنف السحب:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(132, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "رقم السند/الشيك:"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(492, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 16)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "بيان السحب:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(132, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 16)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "المبلغ:"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(486, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 16)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "تاريخ السحب:"
        '
        'TP_TRANSFER
        '
        Me.TP_TRANSFER.Controls.Add(Me.ddlt_To)
        Me.TP_TRANSFER.Controls.Add(Me.ddlt_From)
        Me.TP_TRANSFER.Controls.Add(Me.Label20)
        Me.TP_TRANSFER.Controls.Add(Me.Label19)
        Me.TP_TRANSFER.Controls.Add(Me.ddlt_cat)
        Me.TP_TRANSFER.Controls.Add(Me.txtt_comment)
        Me.TP_TRANSFER.Controls.Add(Me.txtt_desc)
        Me.TP_TRANSFER.Controls.Add(Me.txtt_chknum)
        Me.TP_TRANSFER.Controls.Add(Me.txtt_Amount)
        Me.TP_TRANSFER.Controls.Add(Me.txtt_date)
        Me.TP_TRANSFER.Controls.Add(Me.Label18)
        Me.TP_TRANSFER.Controls.Add(Me.Label17)
        Me.TP_TRANSFER.Controls.Add(Me.Label13)
        Me.TP_TRANSFER.Controls.Add(Me.Label14)
        Me.TP_TRANSFER.Controls.Add(Me.Label15)
        Me.TP_TRANSFER.Controls.Add(Me.Label16)
        Me.TP_TRANSFER.Location = New System.Drawing.Point(4, 25)
        Me.TP_TRANSFER.Name = "TP_TRANSFER"
        Me.TP_TRANSFER.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_TRANSFER.Size = New System.Drawing.Size(571, 154)
        Me.TP_TRANSFER.TabIndex = 2
        Me.TP_TRANSFER.Text = "تحويل"
        Me.TP_TRANSFER.UseVisualStyleBackColor = True
        '
        'ddlt_To
        '
        Me.ddlt_To.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddlt_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlt_To.Enabled = False
        Me.ddlt_To.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ddlt_To.FormattingEnabled = True
        Me.ddlt_To.Location = New System.Drawing.Point(16, 6)
        Me.ddlt_To.Name = "ddlt_To"
        Me.ddlt_To.Size = New System.Drawing.Size(183, 24)
        Me.ddlt_To.TabIndex = 1
        '
        'ddlt_From
        '
        Me.ddlt_From.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddlt_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlt_From.Enabled = False
        Me.ddlt_From.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ddlt_From.FormattingEnabled = True
        Me.ddlt_From.Location = New System.Drawing.Point(278, 9)
        Me.ddlt_From.Name = "ddlt_From"
        Me.ddlt_From.Size = New System.Drawing.Size(183, 24)
        Me.ddlt_From.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(207, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 16)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "الى حساب:"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(499, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 16)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "من حساب:"
        '
        'ddlt_cat
        '
        Me.ddlt_cat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddlt_cat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlt_cat.Enabled = False
        Me.ddlt_cat.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.ddlt_cat.FormattingEnabled = True
        Me.ddlt_cat.Location = New System.Drawing.Point(239, 94)
        Me.ddlt_cat.Name = "ddlt_cat"
        Me.ddlt_cat.Size = New System.Drawing.Size(222, 24)
        Me.ddlt_cat.TabIndex = 5
        '
        'txtt_comment
        '
        Me.txtt_comment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtt_comment.Enabled = False
        Me.txtt_comment.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtt_comment.Location = New System.Drawing.Point(16, 123)
        Me.txtt_comment.Name = "txtt_comment"
        Me.txtt_comment.Size = New System.Drawing.Size(445, 22)
        Me.txtt_comment.TabIndex = 7
        '
        'txtt_desc
        '
        Me.txtt_desc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtt_desc.Enabled = False
        Me.txtt_desc.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtt_desc.Location = New System.Drawing.Point(16, 67)
        Me.txtt_desc.Name = "txtt_desc"
        Me.txtt_desc.Size = New System.Drawing.Size(445, 22)
        Me.txtt_desc.TabIndex = 4
        '
        'txtt_chknum
        '
        Me.txtt_chknum.Enabled = False
        Me.txtt_chknum.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtt_chknum.Location = New System.Drawing.Point(16, 97)
        Me.txtt_chknum.Name = "txtt_chknum"
        Me.txtt_chknum.Size = New System.Drawing.Size(110, 22)
        Me.txtt_chknum.TabIndex = 6
        '
        'txtt_Amount
        '
        Me.txtt_Amount.Enabled = False
        Me.txtt_Amount.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtt_Amount.Location = New System.Drawing.Point(16, 39)
        Me.txtt_Amount.Name = "txtt_Amount"
        Me.txtt_Amount.Size = New System.Drawing.Size(183, 22)
        Me.txtt_Amount.TabIndex = 3
        '
        'txtt_date
        '
        Me.txtt_date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtt_date.CustomFormat = "MM/dd/yyyy"
        Me.txtt_date.Enabled = False
        Me.txtt_date.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.txtt_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtt_date.Location = New System.Drawing.Point(278, 39)
        Me.txtt_date.Name = "txtt_date"
        Me.txtt_date.RightToLeftLayout = True
        Me.txtt_date.Size = New System.Drawing.Size(183, 22)
        Me.txtt_date.TabIndex = 2
        Me.txtt_date.Value = New Date(2006, 10, 6, 0, 0, 0, 0)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(132, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 16)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "رقم السند/الشيك:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(227, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(38, 16)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "المبلغ:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(511, 125)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 16)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "ملاحظه:"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(482, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "صنف التحويل:"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(489, 71)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 16)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "بيان التحويل:"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(483, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 16)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "تاريخ التحويل:"
        '
        'LV_ACCOUNTS
        '
        Me.LV_ACCOUNTS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_ACCOUNTS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV_ACCOUNTS.FullRowSelect = True
        Me.LV_ACCOUNTS.GridLines = True
        Me.LV_ACCOUNTS.HideSelection = False
        Me.LV_ACCOUNTS.Location = New System.Drawing.Point(592, 54)
        Me.LV_ACCOUNTS.MultiSelect = False
        Me.LV_ACCOUNTS.Name = "LV_ACCOUNTS"
        Me.LV_ACCOUNTS.RightToLeftLayout = True
        Me.LV_ACCOUNTS.Size = New System.Drawing.Size(248, 183)
        Me.LV_ACCOUNTS.TabIndex = 2
        Me.LV_ACCOUNTS.UseCompatibleStateImageBehavior = False
        Me.LV_ACCOUNTS.View = System.Windows.Forms.View.Details
        '
        'TAB_ACCOUNTS
        '
        Me.TAB_ACCOUNTS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAB_ACCOUNTS.Controls.Add(Me.TP_1)
        Me.TAB_ACCOUNTS.Location = New System.Drawing.Point(7, 24)
        Me.TAB_ACCOUNTS.Name = "TAB_ACCOUNTS"
        Me.TAB_ACCOUNTS.RightToLeftLayout = True
        Me.TAB_ACCOUNTS.SelectedIndex = 0
        Me.TAB_ACCOUNTS.Size = New System.Drawing.Size(854, 534)
        Me.TAB_ACCOUNTS.TabIndex = 3
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.TAB_TRANSLIST)
        Me.TP_1.Controls.Add(Me.LV_ACCOUNTS)
        Me.TP_1.Controls.Add(Me.TS1)
        Me.TP_1.Controls.Add(Me.TAB_TRANS)
        Me.TP_1.Location = New System.Drawing.Point(4, 22)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(846, 508)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "حسابات"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'TAB_TRANSLIST
        '
        Me.TAB_TRANSLIST.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAB_TRANSLIST.Controls.Add(Me.TP_TRANSLIST)
        Me.TAB_TRANSLIST.Location = New System.Drawing.Point(7, 243)
        Me.TAB_TRANSLIST.Name = "TAB_TRANSLIST"
        Me.TAB_TRANSLIST.RightToLeftLayout = True
        Me.TAB_TRANSLIST.SelectedIndex = 0
        Me.TAB_TRANSLIST.Size = New System.Drawing.Size(833, 259)
        Me.TAB_TRANSLIST.TabIndex = 4
        '
        'TP_TRANSLIST
        '
        Me.TP_TRANSLIST.Controls.Add(Me.TS_TRANSLIST)
        Me.TP_TRANSLIST.Controls.Add(Me.LV_TRANS)
        Me.TP_TRANSLIST.Location = New System.Drawing.Point(4, 22)
        Me.TP_TRANSLIST.Name = "TP_TRANSLIST"
        Me.TP_TRANSLIST.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_TRANSLIST.Size = New System.Drawing.Size(825, 233)
        Me.TP_TRANSLIST.TabIndex = 0
        Me.TP_TRANSLIST.Text = "معاملات"
        Me.TP_TRANSLIST.UseVisualStyleBackColor = True
        '
        'TS_TRANSLIST
        '
        Me.TS_TRANSLIST.BackgroundImage = Global.Arrows.My.Resources.Resources.bluegradient_repeater
        Me.TS_TRANSLIST.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_EDIT, Me.TSB_DELETE})
        Me.TS_TRANSLIST.Location = New System.Drawing.Point(3, 3)
        Me.TS_TRANSLIST.Name = "TS_TRANSLIST"
        Me.TS_TRANSLIST.Size = New System.Drawing.Size(819, 25)
        Me.TS_TRANSLIST.TabIndex = 1
        Me.TS_TRANSLIST.Text = "ToolStrip1"
        '
        'TSB_EDIT
        '
        Me.TSB_EDIT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSB_EDIT.ForeColor = System.Drawing.Color.White
        Me.TSB_EDIT.Image = Global.Arrows.My.Resources.Resources.edit
        Me.TSB_EDIT.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_EDIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EDIT.Name = "TSB_EDIT"
        Me.TSB_EDIT.RightToLeftAutoMirrorImage = True
        Me.TSB_EDIT.Size = New System.Drawing.Size(56, 22)
        Me.TSB_EDIT.Text = "تعديل"
        Me.TSB_EDIT.ToolTipText = "تعديل المعامله"
        '
        'TSB_DELETE
        '
        Me.TSB_DELETE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSB_DELETE.ForeColor = System.Drawing.Color.White
        Me.TSB_DELETE.Image = Global.Arrows.My.Resources.Resources.DELETE
        Me.TSB_DELETE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_DELETE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DELETE.Name = "TSB_DELETE"
        Me.TSB_DELETE.RightToLeftAutoMirrorImage = True
        Me.TSB_DELETE.Size = New System.Drawing.Size(54, 22)
        Me.TSB_DELETE.Text = "حذف"
        Me.TSB_DELETE.ToolTipText = "حذف المعامله"
        '
        'TS1
        '
        Me.TS1.BackgroundImage = Global.Arrows.My.Resources.Resources.blueheader
        Me.TS1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_ACCOUNTS, Me.ToolStripSeparator1, Me.TSB_DEPOSIT, Me.TSB_WITHDRAWL, Me.TSB_TRANSFER, Me.TSB_SAVE})
        Me.TS1.Location = New System.Drawing.Point(3, 3)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(840, 52)
        Me.TS1.TabIndex = 3
        Me.TS1.Text = "ToolStrip1"
        '
        'TSB_ACCOUNTS
        '
        Me.TSB_ACCOUNTS.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSB_ACCOUNTS.Image = Global.Arrows.My.Resources.Resources.Accounts
        Me.TSB_ACCOUNTS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ACCOUNTS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ACCOUNTS.Name = "TSB_ACCOUNTS"
        Me.TSB_ACCOUNTS.Size = New System.Drawing.Size(85, 49)
        Me.TSB_ACCOUNTS.Text = "حـسـابات"
        Me.TSB_ACCOUNTS.ToolTipText = "حـسـابات"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 52)
        '
        'TSB_DEPOSIT
        '
        Me.TSB_DEPOSIT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TSB_DEPOSIT.ForeColor = System.Drawing.Color.Black
        Me.TSB_DEPOSIT.Image = Global.Arrows.My.Resources.Resources.Deposit
        Me.TSB_DEPOSIT.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_DEPOSIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DEPOSIT.Name = "TSB_DEPOSIT"
        Me.TSB_DEPOSIT.Size = New System.Drawing.Size(67, 49)
        Me.TSB_DEPOSIT.Text = "إيداع"
        Me.TSB_DEPOSIT.ToolTipText = "إيداع"
        '
        'TSB_WITHDRAWL
        '
        Me.TSB_WITHDRAWL.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TSB_WITHDRAWL.ForeColor = System.Drawing.Color.Black
        Me.TSB_WITHDRAWL.Image = Global.Arrows.My.Resources.Resources.Withdrawl
        Me.TSB_WITHDRAWL.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_WITHDRAWL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_WITHDRAWL.Name = "TSB_WITHDRAWL"
        Me.TSB_WITHDRAWL.Size = New System.Drawing.Size(69, 49)
        Me.TSB_WITHDRAWL.Text = "سحب"
        '
        'TSB_TRANSFER
        '
        Me.TSB_TRANSFER.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TSB_TRANSFER.ForeColor = System.Drawing.Color.Black
        Me.TSB_TRANSFER.Image = Global.Arrows.My.Resources.Resources.expedia1
        Me.TSB_TRANSFER.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_TRANSFER.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TRANSFER.Name = "TSB_TRANSFER"
        Me.TSB_TRANSFER.Size = New System.Drawing.Size(71, 49)
        Me.TSB_TRANSFER.Text = "تحويل"
        '
        'TSB_SAVE
        '
        Me.TSB_SAVE.Enabled = False
        Me.TSB_SAVE.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TSB_SAVE.ForeColor = System.Drawing.Color.Black
        Me.TSB_SAVE.Image = Global.Arrows.My.Resources.Resources.SAVE_RECORD2
        Me.TSB_SAVE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_SAVE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SAVE.Name = "TSB_SAVE"
        Me.TSB_SAVE.Size = New System.Drawing.Size(94, 49)
        Me.TSB_SAVE.Text = "حفظ بيانات"
        Me.TSB_SAVE.ToolTipText = "حفظ بيانات"
        '
        'ucAccounts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TAB_ACCOUNTS)
        Me.MinimumSize = New System.Drawing.Size(850, 492)
        Me.Name = "ucAccounts"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(864, 577)
        Me.TAB_TRANS.ResumeLayout(False)
        Me.TP_DEPOSIT.ResumeLayout(False)
        Me.TP_DEPOSIT.PerformLayout()
        Me.TP_WITHDRAWL.ResumeLayout(False)
        Me.TP_WITHDRAWL.PerformLayout()
        Me.TP_TRANSFER.ResumeLayout(False)
        Me.TP_TRANSFER.PerformLayout()
        Me.TAB_ACCOUNTS.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
        Me.TAB_TRANSLIST.ResumeLayout(False)
        Me.TP_TRANSLIST.ResumeLayout(False)
        Me.TP_TRANSLIST.PerformLayout()
        Me.TS_TRANSLIST.ResumeLayout(False)
        Me.TS_TRANSLIST.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TAB_TRANS As System.Windows.Forms.TabControl
    Friend WithEvents TP_DEPOSIT As System.Windows.Forms.TabPage
    Friend WithEvents TP_WITHDRAWL As System.Windows.Forms.TabPage
    Private WithEvents LV_TRANS As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtd_chknum As System.Windows.Forms.TextBox
    Friend WithEvents txtd_amount As System.Windows.Forms.TextBox
    Friend WithEvents txtd_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddld_cat As System.Windows.Forms.ComboBox
    Friend WithEvents txtd_comment As System.Windows.Forms.TextBox
    Friend WithEvents txtd_desc As System.Windows.Forms.TextBox
    Friend WithEvents ddlw_cat As System.Windows.Forms.ComboBox
    Friend WithEvents txtw_comment As System.Windows.Forms.TextBox
    Friend WithEvents txtw_desc As System.Windows.Forms.TextBox
    Friend WithEvents txtw_chknum As System.Windows.Forms.TextBox
    Friend WithEvents txtw_Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtw_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TAB_ACCOUNTS As System.Windows.Forms.TabControl
    Friend WithEvents TP_1 As System.Windows.Forms.TabPage
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_DEPOSIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents LV_ACCOUNTS As System.Windows.Forms.ListView
    Friend WithEvents TSB_WITHDRAWL As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_SAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ACCOUNTS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TP_TRANSFER As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ddlt_cat As System.Windows.Forms.ComboBox
    Friend WithEvents txtt_comment As System.Windows.Forms.TextBox
    Friend WithEvents txtt_desc As System.Windows.Forms.TextBox
    Friend WithEvents txtt_chknum As System.Windows.Forms.TextBox
    Friend WithEvents txtt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtt_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents TSB_TRANSFER As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ddlt_To As System.Windows.Forms.ComboBox
    Friend WithEvents ddlt_From As System.Windows.Forms.ComboBox
    Friend WithEvents TAB_TRANSLIST As System.Windows.Forms.TabControl
    Friend WithEvents TP_TRANSLIST As System.Windows.Forms.TabPage
    Friend WithEvents TS_TRANSLIST As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_EDIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_DELETE As System.Windows.Forms.ToolStripButton

End Class
