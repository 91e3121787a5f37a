<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHistory
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents tp_AllStocks As System.Windows.Forms.TabPage
    Friend WithEvents tp_CompDailyPrices As System.Windows.Forms.TabPage
    Friend WithEvents pnlCriteria As System.Windows.Forms.Panel
    Friend WithEvents lv_Arrows As System.Windows.Forms.ListView
    Friend WithEvents lv_Company As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents lbl_CompName As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tab_history As System.Windows.Forms.TabControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tab_history = New System.Windows.Forms.TabControl()
        Me.tp_AllStocks = New System.Windows.Forms.TabPage()
        Me.lv_Arrows = New System.Windows.Forms.ListView()
        Me.tp_CompDailyPrices = New System.Windows.Forms.TabPage()
        Me.lbl_CompName = New System.Windows.Forms.Label()
        Me.lv_Company = New System.Windows.Forms.ListView()
        Me.pnlCriteria = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnDisplay = New System.Windows.Forms.Button()
        Me.dtp_date = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tab_history.SuspendLayout()
        Me.tp_AllStocks.SuspendLayout()
        Me.tp_CompDailyPrices.SuspendLayout()
        Me.pnlCriteria.SuspendLayout()
        Me.SuspendLayout()
        '
        'tab_history
        '
        Me.tab_history.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tab_history.Controls.Add(Me.tp_AllStocks)
        Me.tab_history.Controls.Add(Me.tp_CompDailyPrices)
        Me.tab_history.Location = New System.Drawing.Point(9, 83)
        Me.tab_history.Name = "tab_history"
        Me.tab_history.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tab_history.RightToLeftLayout = True
        Me.tab_history.SelectedIndex = 0
        Me.tab_history.Size = New System.Drawing.Size(791, 516)
        Me.tab_history.TabIndex = 0
        '
        'tp_AllStocks
        '
        Me.tp_AllStocks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_AllStocks.Controls.Add(Me.lv_Arrows)
        Me.tp_AllStocks.Location = New System.Drawing.Point(4, 22)
        Me.tp_AllStocks.Name = "tp_AllStocks"
        Me.tp_AllStocks.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tp_AllStocks.Size = New System.Drawing.Size(783, 490)
        Me.tp_AllStocks.TabIndex = 0
        Me.tp_AllStocks.Text = "جميع الأسهم"
        '
        'lv_Arrows
        '
        Me.lv_Arrows.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv_Arrows.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv_Arrows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lv_Arrows.FullRowSelect = True
        Me.lv_Arrows.GridLines = True
        Me.lv_Arrows.HideSelection = False
        Me.lv_Arrows.Location = New System.Drawing.Point(0, 0)
        Me.lv_Arrows.MultiSelect = False
        Me.lv_Arrows.Name = "lv_Arrows"
        Me.lv_Arrows.RightToLeftLayout = True
        Me.lv_Arrows.Size = New System.Drawing.Size(781, 488)
        Me.lv_Arrows.TabIndex = 8
        Me.lv_Arrows.UseCompatibleStateImageBehavior = False
        Me.lv_Arrows.View = System.Windows.Forms.View.Details
        '
        'tp_CompDailyPrices
        '
        Me.tp_CompDailyPrices.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tp_CompDailyPrices.Controls.Add(Me.lbl_CompName)
        Me.tp_CompDailyPrices.Controls.Add(Me.lv_Company)
        Me.tp_CompDailyPrices.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.tp_CompDailyPrices.Location = New System.Drawing.Point(4, 22)
        Me.tp_CompDailyPrices.Name = "tp_CompDailyPrices"
        Me.tp_CompDailyPrices.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tp_CompDailyPrices.Size = New System.Drawing.Size(783, 490)
        Me.tp_CompDailyPrices.TabIndex = 1
        Me.tp_CompDailyPrices.Text = "أسعار الشركه"
        '
        'lbl_CompName
        '
        Me.lbl_CompName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_CompName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_CompName.ForeColor = System.Drawing.Color.DarkGreen
        Me.lbl_CompName.Location = New System.Drawing.Point(11, 9)
        Me.lbl_CompName.Name = "lbl_CompName"
        Me.lbl_CompName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_CompName.Size = New System.Drawing.Size(758, 43)
        Me.lbl_CompName.TabIndex = 10
        Me.lbl_CompName.Text = "أسم الشركه"
        '
        'lv_Company
        '
        Me.lv_Company.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv_Company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv_Company.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lv_Company.FullRowSelect = True
        Me.lv_Company.GridLines = True
        Me.lv_Company.HideSelection = False
        Me.lv_Company.Location = New System.Drawing.Point(0, 60)
        Me.lv_Company.MultiSelect = False
        Me.lv_Company.Name = "lv_Company"
        Me.lv_Company.RightToLeftLayout = True
        Me.lv_Company.Size = New System.Drawing.Size(782, 428)
        Me.lv_Company.TabIndex = 9
        Me.lv_Company.UseCompatibleStateImageBehavior = False
        Me.lv_Company.View = System.Windows.Forms.View.Details
        '
        'pnlCriteria
        '
        Me.pnlCriteria.BackColor = System.Drawing.Color.LemonChiffon
        Me.pnlCriteria.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCriteria.Controls.Add(Me.Button1)
        Me.pnlCriteria.Controls.Add(Me.btnDisplay)
        Me.pnlCriteria.Controls.Add(Me.dtp_date)
        Me.pnlCriteria.Controls.Add(Me.Label2)
        Me.pnlCriteria.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCriteria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCriteria.Location = New System.Drawing.Point(0, 0)
        Me.pnlCriteria.Name = "pnlCriteria"
        Me.pnlCriteria.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlCriteria.Size = New System.Drawing.Size(811, 75)
        Me.pnlCriteria.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(197, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(209, 23)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "تحويل الأسعار المعروضه الى الأكسل"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnDisplay
        '
        Me.btnDisplay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDisplay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDisplay.Font = New System.Drawing.Font("Arabic Transparent", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnDisplay.Location = New System.Drawing.Point(416, 14)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnDisplay.Size = New System.Drawing.Size(147, 24)
        Me.btnDisplay.TabIndex = 11
        Me.btnDisplay.Text = "عرض الأسعار"
        '
        'dtp_date
        '
        Me.dtp_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_date.Checked = False
        Me.dtp_date.CustomFormat = "MM/dd/yyyy"
        Me.dtp_date.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtp_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_date.Location = New System.Drawing.Point(576, 16)
        Me.dtp_date.Name = "dtp_date"
        Me.dtp_date.RightToLeftLayout = True
        Me.dtp_date.Size = New System.Drawing.Size(104, 20)
        Me.dtp_date.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(688, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(105, 18)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "الأسعار اليوميه لتاريخ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ucHistory
        '
        Me.Controls.Add(Me.pnlCriteria)
        Me.Controls.Add(Me.tab_history)
        Me.Name = "ucHistory"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(811, 610)
        Me.tab_history.ResumeLayout(False)
        Me.tp_AllStocks.ResumeLayout(False)
        Me.tp_CompDailyPrices.ResumeLayout(False)
        Me.pnlCriteria.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
