<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmACC_ADD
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
        Me.Label8 = New System.Windows.Forms.Label
        Me.STATUS_STRIP = New System.Windows.Forms.StatusStrip
        Me.LBL_STATUS = New System.Windows.Forms.ToolStripStatusLabel
        Me.TS_ACCOUNT = New System.Windows.Forms.ToolStrip
        Me.TS_ADDRECORD = New System.Windows.Forms.ToolStripButton
        Me.TS_SAVERECORD = New System.Windows.Forms.ToolStripButton
        Me.TS_EXITWIN = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LV_ACCS = New System.Windows.Forms.ListView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txt_date = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.DDL_ACC_TYPE = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_INV_SEQ = New System.Windows.Forms.TextBox
        Me.RB_ACTIVE = New System.Windows.Forms.RadioButton
        Me.RB_INACTIVE = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.TXT_COMMENT = New System.Windows.Forms.TextBox
        Me.TXT_ONLINE_RATE = New System.Windows.Forms.TextBox
        Me.TXT_BANK_RATE = New System.Windows.Forms.TextBox
        Me.TXT_BALANCE = New System.Windows.Forms.TextBox
        Me.txt_ACC_NUM = New System.Windows.Forms.TextBox
        Me.DDL_BANK_NAME = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TXT_INV_MINCOM_AMT = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.STATUS_STRIP.SuspendLayout()
        Me.TS_ACCOUNT.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.thin_head
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(672, 57)
        Me.Panel1.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label8.Location = New System.Drawing.Point(424, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(182, 22)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "أضافة / تعديل بيانات محفظه"
        '
        'STATUS_STRIP
        '
        Me.STATUS_STRIP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STATUS_STRIP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LBL_STATUS})
        Me.STATUS_STRIP.Location = New System.Drawing.Point(0, 463)
        Me.STATUS_STRIP.Name = "STATUS_STRIP"
        Me.STATUS_STRIP.Padding = New System.Windows.Forms.Padding(16, 0, 1, 0)
        Me.STATUS_STRIP.Size = New System.Drawing.Size(672, 22)
        Me.STATUS_STRIP.TabIndex = 4
        Me.STATUS_STRIP.Text = "StatusStrip1"
        '
        'LBL_STATUS
        '
        Me.LBL_STATUS.Name = "LBL_STATUS"
        Me.LBL_STATUS.Size = New System.Drawing.Size(0, 17)
        '
        'TS_ACCOUNT
        '
        Me.TS_ACCOUNT.BackgroundImage = My.Resources.Resources.GreanHeader3
        Me.TS_ACCOUNT.Dock = System.Windows.Forms.DockStyle.Left
        Me.TS_ACCOUNT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_ACCOUNT.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS_ACCOUNT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_ADDRECORD, Me.TS_SAVERECORD, Me.TS_EXITWIN})
        Me.TS_ACCOUNT.Location = New System.Drawing.Point(0, 57)
        Me.TS_ACCOUNT.Name = "TS_ACCOUNT"
        Me.TS_ACCOUNT.Padding = New System.Windows.Forms.Padding(3)
        Me.TS_ACCOUNT.Size = New System.Drawing.Size(74, 406)
        Me.TS_ACCOUNT.TabIndex = 5
        Me.TS_ACCOUNT.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        '
        'TS_ADDRECORD
        '
        Me.TS_ADDRECORD.Image = My.Resources.Resources.Add_Records
        Me.TS_ADDRECORD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TS_ADDRECORD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_ADDRECORD.Name = "TS_ADDRECORD"
        Me.TS_ADDRECORD.Padding = New System.Windows.Forms.Padding(3)
        Me.TS_ADDRECORD.RightToLeftAutoMirrorImage = True
        Me.TS_ADDRECORD.Size = New System.Drawing.Size(61, 57)
        Me.TS_ADDRECORD.Text = "أضافة حساب"
        Me.TS_ADDRECORD.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.TS_ADDRECORD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TS_ADDRECORD.ToolTipText = "أضافة حساب"
        '
        'TS_SAVERECORD
        '
        Me.TS_SAVERECORD.Image = My.Resources.Resources.Save_Record
        Me.TS_SAVERECORD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TS_SAVERECORD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_SAVERECORD.Name = "TS_SAVERECORD"
        Me.TS_SAVERECORD.Padding = New System.Windows.Forms.Padding(3)
        Me.TS_SAVERECORD.RightToLeftAutoMirrorImage = True
        Me.TS_SAVERECORD.Size = New System.Drawing.Size(61, 57)
        Me.TS_SAVERECORD.Text = "حفظ بيانات"
        Me.TS_SAVERECORD.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.TS_SAVERECORD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TS_EXITWIN
        '
        Me.TS_EXITWIN.Image = My.Resources.Resources.Exit_Win
        Me.TS_EXITWIN.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TS_EXITWIN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_EXITWIN.Name = "TS_EXITWIN"
        Me.TS_EXITWIN.RightToLeftAutoMirrorImage = True
        Me.TS_EXITWIN.Size = New System.Drawing.Size(61, 51)
        Me.TS_EXITWIN.Text = "خروج"
        Me.TS_EXITWIN.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.TS_EXITWIN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TS_EXITWIN.ToolTipText = "خروج"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.LV_ACCS)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(90, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(574, 403)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'LV_ACCS
        '
        Me.LV_ACCS.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LV_ACCS.BackColor = System.Drawing.Color.FloralWhite
        Me.LV_ACCS.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV_ACCS.FullRowSelect = True
        Me.LV_ACCS.GridLines = True
        Me.LV_ACCS.HideSelection = False
        Me.LV_ACCS.Location = New System.Drawing.Point(6, 14)
        Me.LV_ACCS.MultiSelect = False
        Me.LV_ACCS.Name = "LV_ACCS"
        Me.LV_ACCS.RightToLeftLayout = True
        Me.LV_ACCS.Size = New System.Drawing.Size(562, 135)
        Me.LV_ACCS.TabIndex = 2
        Me.LV_ACCS.UseCompatibleStateImageBehavior = False
        Me.LV_ACCS.View = System.Windows.Forms.View.Details
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TXT_INV_MINCOM_AMT)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txt_date)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.DDL_ACC_TYPE)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txt_INV_SEQ)
        Me.GroupBox2.Controls.Add(Me.RB_ACTIVE)
        Me.GroupBox2.Controls.Add(Me.RB_INACTIVE)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TXT_COMMENT)
        Me.GroupBox2.Controls.Add(Me.TXT_ONLINE_RATE)
        Me.GroupBox2.Controls.Add(Me.TXT_BANK_RATE)
        Me.GroupBox2.Controls.Add(Me.TXT_BALANCE)
        Me.GroupBox2.Controls.Add(Me.txt_ACC_NUM)
        Me.GroupBox2.Controls.Add(Me.DDL_BANK_NAME)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 155)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(562, 236)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "بيانات المحفظه"
        '
        'txt_date
        '
        Me.txt_date.CustomFormat = "MM/dd/yyyy"
        Me.txt_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_date.Location = New System.Drawing.Point(18, 146)
        Me.txt_date.Name = "txt_date"
        Me.txt_date.RightToLeftLayout = True
        Me.txt_date.Size = New System.Drawing.Size(159, 20)
        Me.txt_date.TabIndex = 7
        Me.txt_date.Value = New Date(2007, 5, 4, 0, 0, 0, 0)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(184, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "تاريخ الحساب"
        '
        'DDL_ACC_TYPE
        '
        Me.DDL_ACC_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DDL_ACC_TYPE.Enabled = False
        Me.DDL_ACC_TYPE.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDL_ACC_TYPE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DDL_ACC_TYPE.FormattingEnabled = True
        Me.DDL_ACC_TYPE.Location = New System.Drawing.Point(18, 13)
        Me.DDL_ACC_TYPE.Name = "DDL_ACC_TYPE"
        Me.DDL_ACC_TYPE.Size = New System.Drawing.Size(391, 30)
        Me.DDL_ACC_TYPE.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(425, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "نوع الحساب"
        '
        'txt_INV_SEQ
        '
        Me.txt_INV_SEQ.BackColor = System.Drawing.Color.Ivory
        Me.txt_INV_SEQ.Location = New System.Drawing.Point(18, 207)
        Me.txt_INV_SEQ.Name = "txt_INV_SEQ"
        Me.txt_INV_SEQ.ReadOnly = True
        Me.txt_INV_SEQ.Size = New System.Drawing.Size(29, 20)
        Me.txt_INV_SEQ.TabIndex = 9
        Me.txt_INV_SEQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_INV_SEQ.Visible = False
        '
        'RB_ACTIVE
        '
        Me.RB_ACTIVE.AutoSize = True
        Me.RB_ACTIVE.Checked = True
        Me.RB_ACTIVE.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_ACTIVE.Location = New System.Drawing.Point(363, 207)
        Me.RB_ACTIVE.Name = "RB_ACTIVE"
        Me.RB_ACTIVE.Size = New System.Drawing.Size(46, 20)
        Me.RB_ACTIVE.TabIndex = 9
        Me.RB_ACTIVE.TabStop = True
        Me.RB_ACTIVE.Text = "فعال"
        Me.RB_ACTIVE.UseVisualStyleBackColor = True
        '
        'RB_INACTIVE
        '
        Me.RB_INACTIVE.AutoSize = True
        Me.RB_INACTIVE.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_INACTIVE.Location = New System.Drawing.Point(273, 207)
        Me.RB_INACTIVE.Name = "RB_INACTIVE"
        Me.RB_INACTIVE.Size = New System.Drawing.Size(67, 20)
        Me.RB_INACTIVE.TabIndex = 10
        Me.RB_INACTIVE.Text = "غير فعال"
        Me.RB_INACTIVE.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(425, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "حالة المحفظه:"
        '
        'TXT_COMMENT
        '
        Me.TXT_COMMENT.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_COMMENT.Location = New System.Drawing.Point(18, 174)
        Me.TXT_COMMENT.Name = "TXT_COMMENT"
        Me.TXT_COMMENT.Size = New System.Drawing.Size(391, 23)
        Me.TXT_COMMENT.TabIndex = 8
        '
        'TXT_ONLINE_RATE
        '
        Me.TXT_ONLINE_RATE.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_ONLINE_RATE.Location = New System.Drawing.Point(18, 117)
        Me.TXT_ONLINE_RATE.Name = "TXT_ONLINE_RATE"
        Me.TXT_ONLINE_RATE.Size = New System.Drawing.Size(159, 23)
        Me.TXT_ONLINE_RATE.TabIndex = 5
        Me.TXT_ONLINE_RATE.Text = "0.0012"
        '
        'TXT_BANK_RATE
        '
        Me.TXT_BANK_RATE.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_BANK_RATE.Location = New System.Drawing.Point(265, 117)
        Me.TXT_BANK_RATE.Name = "TXT_BANK_RATE"
        Me.TXT_BANK_RATE.Size = New System.Drawing.Size(144, 23)
        Me.TXT_BANK_RATE.TabIndex = 4
        Me.TXT_BANK_RATE.Text = "0.0012"
        '
        'TXT_BALANCE
        '
        Me.TXT_BALANCE.BackColor = System.Drawing.Color.LightYellow
        Me.TXT_BALANCE.Enabled = False
        Me.TXT_BALANCE.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_BALANCE.ForeColor = System.Drawing.Color.Red
        Me.TXT_BALANCE.Location = New System.Drawing.Point(18, 87)
        Me.TXT_BALANCE.Name = "TXT_BALANCE"
        Me.TXT_BALANCE.ReadOnly = True
        Me.TXT_BALANCE.Size = New System.Drawing.Size(159, 25)
        Me.TXT_BALANCE.TabIndex = 3
        '
        'txt_ACC_NUM
        '
        Me.txt_ACC_NUM.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ACC_NUM.Location = New System.Drawing.Point(265, 87)
        Me.txt_ACC_NUM.Name = "txt_ACC_NUM"
        Me.txt_ACC_NUM.Size = New System.Drawing.Size(144, 23)
        Me.txt_ACC_NUM.TabIndex = 2
        '
        'DDL_BANK_NAME
        '
        Me.DDL_BANK_NAME.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DDL_BANK_NAME.Enabled = False
        Me.DDL_BANK_NAME.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDL_BANK_NAME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DDL_BANK_NAME.FormattingEnabled = True
        Me.DDL_BANK_NAME.Location = New System.Drawing.Point(18, 51)
        Me.DDL_BANK_NAME.Name = "DDL_BANK_NAME"
        Me.DDL_BANK_NAME.Size = New System.Drawing.Size(391, 30)
        Me.DDL_BANK_NAME.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(425, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "ملاحظه"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(184, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "عمولة النت"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(425, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "عمولة البنك"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(184, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "الرصيد"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(425, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "أسم البنك"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(425, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "رقم الحساب/المحفظه"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(425, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 16)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "أقل مبلغ عموله"
        '
        'TXT_INV_MINCOM_AMT
        '
        Me.TXT_INV_MINCOM_AMT.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT_INV_MINCOM_AMT.Location = New System.Drawing.Point(265, 145)
        Me.TXT_INV_MINCOM_AMT.Name = "TXT_INV_MINCOM_AMT"
        Me.TXT_INV_MINCOM_AMT.Size = New System.Drawing.Size(144, 23)
        Me.TXT_INV_MINCOM_AMT.TabIndex = 6
        Me.TXT_INV_MINCOM_AMT.Text = "0"
        '
        'frmACC_ADD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 485)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TS_ACCOUNT)
        Me.Controls.Add(Me.STATUS_STRIP)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmACC_ADD"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "أضافة / تعديل حسابات"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.STATUS_STRIP.ResumeLayout(False)
        Me.STATUS_STRIP.PerformLayout()
        Me.TS_ACCOUNT.ResumeLayout(False)
        Me.TS_ACCOUNT.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents STATUS_STRIP As System.Windows.Forms.StatusStrip
    Friend WithEvents TS_ACCOUNT As System.Windows.Forms.ToolStrip
    Private WithEvents TS_ADDRECORD As System.Windows.Forms.ToolStripButton
    Private WithEvents TS_SAVERECORD As System.Windows.Forms.ToolStripButton
    Friend WithEvents LBL_STATUS As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TS_EXITWIN As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_COMMENT As System.Windows.Forms.TextBox
    Friend WithEvents TXT_ONLINE_RATE As System.Windows.Forms.TextBox
    Friend WithEvents TXT_BANK_RATE As System.Windows.Forms.TextBox
    Friend WithEvents TXT_BALANCE As System.Windows.Forms.TextBox
    Friend WithEvents txt_ACC_NUM As System.Windows.Forms.TextBox
    Friend WithEvents DDL_BANK_NAME As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RB_INACTIVE As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ACTIVE As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_INV_SEQ As System.Windows.Forms.TextBox
    Friend WithEvents DDL_ACC_TYPE As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents LV_ACCS As System.Windows.Forms.ListView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TXT_INV_MINCOM_AMT As System.Windows.Forms.TextBox
End Class
