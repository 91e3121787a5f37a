<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCategory
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ddl_CAT_FREQUENCY = New System.Windows.Forms.ComboBox
        Me.txt_CAT_COMMENT = New System.Windows.Forms.TextBox
        Me.ddl_CAT_STATUS = New System.Windows.Forms.ComboBox
        Me.ddl_CAT_TYPE = New System.Windows.Forms.ComboBox
        Me.txt_CAT_BUDGET = New System.Windows.Forms.TextBox
        Me.txt_CAT_SUBDESC = New System.Windows.Forms.TextBox
        Me.ddl_CAT_DESC = New System.Windows.Forms.ComboBox
        Me.rb_subCategory = New System.Windows.Forms.RadioButton
        Me.rb_mainCategory = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TS_BUY = New System.Windows.Forms.ToolStrip
        Me.ADD_RECORD = New System.Windows.Forms.ToolStripButton
        Me.SAVE_RECORD = New System.Windows.Forms.ToolStripButton
        Me.EXIT_WINDOW = New System.Windows.Forms.ToolStripButton
        Me.lv_cat = New System.Windows.Forms.ListView
        Me.TAB_CAT = New System.Windows.Forms.TabControl
        Me.TP_ADD = New System.Windows.Forms.TabPage
        Me.TP_EXPENSE = New System.Windows.Forms.TabPage
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TS_BUY.SuspendLayout()
        Me.TAB_CAT.SuspendLayout()
        Me.TP_ADD.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.thin_head
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(726, 63)
        Me.Panel1.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label10.Location = New System.Drawing.Point(580, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 22)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "صـيـانـة الـفـئـآت"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ddl_CAT_FREQUENCY)
        Me.GroupBox1.Controls.Add(Me.txt_CAT_COMMENT)
        Me.GroupBox1.Controls.Add(Me.ddl_CAT_STATUS)
        Me.GroupBox1.Controls.Add(Me.ddl_CAT_TYPE)
        Me.GroupBox1.Controls.Add(Me.txt_CAT_BUDGET)
        Me.GroupBox1.Controls.Add(Me.txt_CAT_SUBDESC)
        Me.GroupBox1.Controls.Add(Me.ddl_CAT_DESC)
        Me.GroupBox1.Controls.Add(Me.rb_subCategory)
        Me.GroupBox1.Controls.Add(Me.rb_mainCategory)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 327)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "بيانات الفئه"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arabic Transparent", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(254, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 17)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "مدة الميزانيه:"
        '
        'ddl_CAT_FREQUENCY
        '
        Me.ddl_CAT_FREQUENCY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_CAT_FREQUENCY.FormattingEnabled = True
        Me.ddl_CAT_FREQUENCY.Location = New System.Drawing.Point(103, 114)
        Me.ddl_CAT_FREQUENCY.Name = "ddl_CAT_FREQUENCY"
        Me.ddl_CAT_FREQUENCY.Size = New System.Drawing.Size(119, 21)
        Me.ddl_CAT_FREQUENCY.TabIndex = 8
        '
        'txt_CAT_COMMENT
        '
        Me.txt_CAT_COMMENT.Location = New System.Drawing.Point(5, 240)
        Me.txt_CAT_COMMENT.Multiline = True
        Me.txt_CAT_COMMENT.Name = "txt_CAT_COMMENT"
        Me.txt_CAT_COMMENT.Size = New System.Drawing.Size(217, 70)
        Me.txt_CAT_COMMENT.TabIndex = 7
        '
        'ddl_CAT_STATUS
        '
        Me.ddl_CAT_STATUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_CAT_STATUS.FormattingEnabled = True
        Me.ddl_CAT_STATUS.Location = New System.Drawing.Point(103, 209)
        Me.ddl_CAT_STATUS.Name = "ddl_CAT_STATUS"
        Me.ddl_CAT_STATUS.Size = New System.Drawing.Size(119, 21)
        Me.ddl_CAT_STATUS.TabIndex = 6
        '
        'ddl_CAT_TYPE
        '
        Me.ddl_CAT_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_CAT_TYPE.FormattingEnabled = True
        Me.ddl_CAT_TYPE.Location = New System.Drawing.Point(103, 176)
        Me.ddl_CAT_TYPE.Name = "ddl_CAT_TYPE"
        Me.ddl_CAT_TYPE.Size = New System.Drawing.Size(119, 21)
        Me.ddl_CAT_TYPE.TabIndex = 5
        '
        'txt_CAT_BUDGET
        '
        Me.txt_CAT_BUDGET.Location = New System.Drawing.Point(103, 145)
        Me.txt_CAT_BUDGET.Name = "txt_CAT_BUDGET"
        Me.txt_CAT_BUDGET.Size = New System.Drawing.Size(119, 20)
        Me.txt_CAT_BUDGET.TabIndex = 4
        '
        'txt_CAT_SUBDESC
        '
        Me.txt_CAT_SUBDESC.Location = New System.Drawing.Point(25, 85)
        Me.txt_CAT_SUBDESC.Name = "txt_CAT_SUBDESC"
        Me.txt_CAT_SUBDESC.Size = New System.Drawing.Size(197, 20)
        Me.txt_CAT_SUBDESC.TabIndex = 3
        '
        'ddl_CAT_DESC
        '
        Me.ddl_CAT_DESC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_CAT_DESC.FormattingEnabled = True
        Me.ddl_CAT_DESC.Location = New System.Drawing.Point(25, 55)
        Me.ddl_CAT_DESC.Name = "ddl_CAT_DESC"
        Me.ddl_CAT_DESC.Size = New System.Drawing.Size(197, 21)
        Me.ddl_CAT_DESC.TabIndex = 2
        '
        'rb_subCategory
        '
        Me.rb_subCategory.AutoSize = True
        Me.rb_subCategory.Location = New System.Drawing.Point(66, 25)
        Me.rb_subCategory.Name = "rb_subCategory"
        Me.rb_subCategory.Size = New System.Drawing.Size(70, 17)
        Me.rb_subCategory.TabIndex = 1
        Me.rb_subCategory.Text = "فئه فرعيه"
        Me.rb_subCategory.UseVisualStyleBackColor = True
        '
        'rb_mainCategory
        '
        Me.rb_mainCategory.AutoSize = True
        Me.rb_mainCategory.Checked = True
        Me.rb_mainCategory.Location = New System.Drawing.Point(146, 25)
        Me.rb_mainCategory.Name = "rb_mainCategory"
        Me.rb_mainCategory.Size = New System.Drawing.Size(76, 17)
        Me.rb_mainCategory.TabIndex = 0
        Me.rb_mainCategory.TabStop = True
        Me.rb_mainCategory.Text = "فئه رئيسيه"
        Me.rb_mainCategory.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arabic Transparent", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(288, 242)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "تعليق:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arabic Transparent", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(269, 213)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "حالة الفئه:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arabic Transparent", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(280, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "ميزانيه:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arabic Transparent", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(243, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "دخل / مصروف:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arabic Transparent", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(228, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "أسم الفئه الرئيسيه:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arabic Transparent", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(232, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "أسم الفئه الفرعيه:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arabic Transparent", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(270, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نوع الفئه:"
        '
        'TS_BUY
        '
        Me.TS_BUY.AutoSize = False
        Me.TS_BUY.BackgroundImage = My.Resources.Resources.GreanHeader3
        Me.TS_BUY.Dock = System.Windows.Forms.DockStyle.Left
        Me.TS_BUY.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TS_BUY.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS_BUY.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ADD_RECORD, Me.SAVE_RECORD, Me.EXIT_WINDOW})
        Me.TS_BUY.Location = New System.Drawing.Point(0, 63)
        Me.TS_BUY.Name = "TS_BUY"
        Me.TS_BUY.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TS_BUY.Size = New System.Drawing.Size(51, 382)
        Me.TS_BUY.TabIndex = 3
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
        Me.ADD_RECORD.Text = "أضافه"
        Me.ADD_RECORD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ADD_RECORD.ToolTipText = "أضافة فئه جديده"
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
        Me.SAVE_RECORD.ToolTipText = "حفظ بيانات الفئه"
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
        'lv_cat
        '
        Me.lv_cat.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lv_cat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv_cat.FullRowSelect = True
        Me.lv_cat.GridLines = True
        Me.lv_cat.HideSelection = False
        Me.lv_cat.Location = New System.Drawing.Point(348, 21)
        Me.lv_cat.MultiSelect = False
        Me.lv_cat.Name = "lv_cat"
        Me.lv_cat.RightToLeftLayout = True
        Me.lv_cat.Size = New System.Drawing.Size(310, 319)
        Me.lv_cat.TabIndex = 5
        Me.lv_cat.UseCompatibleStateImageBehavior = False
        Me.lv_cat.View = System.Windows.Forms.View.Details
        '
        'TAB_CAT
        '
        Me.TAB_CAT.Controls.Add(Me.TP_ADD)
        Me.TAB_CAT.Controls.Add(Me.TP_EXPENSE)
        Me.TAB_CAT.Location = New System.Drawing.Point(54, 69)
        Me.TAB_CAT.Name = "TAB_CAT"
        Me.TAB_CAT.RightToLeftLayout = True
        Me.TAB_CAT.SelectedIndex = 0
        Me.TAB_CAT.Size = New System.Drawing.Size(672, 376)
        Me.TAB_CAT.TabIndex = 6
        '
        'TP_ADD
        '
        Me.TP_ADD.Controls.Add(Me.lv_cat)
        Me.TP_ADD.Controls.Add(Me.GroupBox1)
        Me.TP_ADD.Location = New System.Drawing.Point(4, 22)
        Me.TP_ADD.Name = "TP_ADD"
        Me.TP_ADD.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_ADD.Size = New System.Drawing.Size(664, 350)
        Me.TP_ADD.TabIndex = 0
        Me.TP_ADD.Text = "أضافة و عرض الفئات"
        Me.TP_ADD.UseVisualStyleBackColor = True
        '
        'TP_EXPENSE
        '
        Me.TP_EXPENSE.Location = New System.Drawing.Point(4, 22)
        Me.TP_EXPENSE.Name = "TP_EXPENSE"
        Me.TP_EXPENSE.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_EXPENSE.Size = New System.Drawing.Size(664, 350)
        Me.TP_EXPENSE.TabIndex = 1
        Me.TP_EXPENSE.Text = "تفاصيل المصروفات أو الدخل"
        Me.TP_EXPENSE.UseVisualStyleBackColor = True
        '
        'frmCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 445)
        Me.Controls.Add(Me.TAB_CAT)
        Me.Controls.Add(Me.TS_BUY)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmCategory"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "frmCategory"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TS_BUY.ResumeLayout(False)
        Me.TS_BUY.PerformLayout()
        Me.TAB_CAT.ResumeLayout(False)
        Me.TP_ADD.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents TS_BUY As System.Windows.Forms.ToolStrip
    Friend WithEvents ADD_RECORD As System.Windows.Forms.ToolStripButton
    Private WithEvents SAVE_RECORD As System.Windows.Forms.ToolStripButton
    Private WithEvents EXIT_WINDOW As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rb_subCategory As System.Windows.Forms.RadioButton
    Friend WithEvents rb_mainCategory As System.Windows.Forms.RadioButton
    Friend WithEvents txt_CAT_COMMENT As System.Windows.Forms.TextBox
    Friend WithEvents ddl_CAT_STATUS As System.Windows.Forms.ComboBox
    Friend WithEvents ddl_CAT_TYPE As System.Windows.Forms.ComboBox
    Friend WithEvents txt_CAT_BUDGET As System.Windows.Forms.TextBox
    Friend WithEvents txt_CAT_SUBDESC As System.Windows.Forms.TextBox
    Friend WithEvents ddl_CAT_DESC As System.Windows.Forms.ComboBox
    Friend WithEvents lv_cat As System.Windows.Forms.ListView
    Friend WithEvents ddl_CAT_FREQUENCY As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TAB_CAT As System.Windows.Forms.TabControl
    Friend WithEvents TP_ADD As System.Windows.Forms.TabPage
    Friend WithEvents TP_EXPENSE As System.Windows.Forms.TabPage
End Class
