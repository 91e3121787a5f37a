<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLoadStocks
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents lv_Arrows As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtChngRate As System.Windows.Forms.TextBox
    Friend WithEvents txtChngAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtIndex As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents txt_Result As System.Windows.Forms.TextBox
    Friend WithEvents lstResults As System.Windows.Forms.ListBox
    Friend WithEvents lstSymbol As System.Windows.Forms.ListBox
    Friend WithEvents ddl_FileName As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnMetaStock As System.Windows.Forms.Button
    Friend WithEvents btnLoadFile As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lv_Arrows = New System.Windows.Forms.ListView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtChngRate = New System.Windows.Forms.TextBox
        Me.txtChngAmount = New System.Windows.Forms.TextBox
        Me.txtIndex = New System.Windows.Forms.TextBox
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.txt_Result = New System.Windows.Forms.TextBox
        Me.lstResults = New System.Windows.Forms.ListBox
        Me.lstSymbol = New System.Windows.Forms.ListBox
        Me.ddl_FileName = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnMetaStock = New System.Windows.Forms.Button
        Me.btnLoadFile = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv_Arrows
        '
        Me.lv_Arrows.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv_Arrows.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv_Arrows.FullRowSelect = True
        Me.lv_Arrows.GridLines = True
        Me.lv_Arrows.HideSelection = False
        Me.lv_Arrows.Location = New System.Drawing.Point(9, 130)
        Me.lv_Arrows.MultiSelect = False
        Me.lv_Arrows.Name = "lv_Arrows"
        Me.lv_Arrows.RightToLeftLayout = True
        Me.lv_Arrows.Size = New System.Drawing.Size(841, 390)
        Me.lv_Arrows.TabIndex = 7
        Me.lv_Arrows.UseCompatibleStateImageBehavior = False
        Me.lv_Arrows.View = System.Windows.Forms.View.Details
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(764, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "المؤشر العام"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(439, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(68, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "تارريخ اليوم"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChngRate
        '
        Me.txtChngRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChngRate.BackColor = System.Drawing.SystemColors.Control
        Me.txtChngRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtChngRate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.txtChngRate.Location = New System.Drawing.Point(548, 99)
        Me.txtChngRate.Name = "txtChngRate"
        Me.txtChngRate.ReadOnly = True
        Me.txtChngRate.Size = New System.Drawing.Size(67, 17)
        Me.txtChngRate.TabIndex = 12
        Me.txtChngRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChngAmount
        '
        Me.txtChngAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChngAmount.BackColor = System.Drawing.SystemColors.Control
        Me.txtChngAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtChngAmount.ForeColor = System.Drawing.SystemColors.Desktop
        Me.txtChngAmount.Location = New System.Drawing.Point(630, 99)
        Me.txtChngAmount.Name = "txtChngAmount"
        Me.txtChngAmount.ReadOnly = True
        Me.txtChngAmount.Size = New System.Drawing.Size(56, 17)
        Me.txtChngAmount.TabIndex = 11
        Me.txtChngAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIndex
        '
        Me.txtIndex.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIndex.BackColor = System.Drawing.SystemColors.Control
        Me.txtIndex.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIndex.ForeColor = System.Drawing.SystemColors.Desktop
        Me.txtIndex.Location = New System.Drawing.Point(690, 99)
        Me.txtIndex.Name = "txtIndex"
        Me.txtIndex.ReadOnly = True
        Me.txtIndex.Size = New System.Drawing.Size(75, 17)
        Me.txtIndex.TabIndex = 10
        Me.txtIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDate.BackColor = System.Drawing.SystemColors.Control
        Me.txtDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDate.ForeColor = System.Drawing.SystemColors.Desktop
        Me.txtDate.Location = New System.Drawing.Point(310, 99)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.txtDate.Size = New System.Drawing.Size(123, 17)
        Me.txtDate.TabIndex = 13
        '
        'txt_Result
        '
        Me.txt_Result.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Result.Location = New System.Drawing.Point(597, 533)
        Me.txt_Result.Multiline = True
        Me.txt_Result.Name = "txt_Result"
        Me.txt_Result.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_Result.Size = New System.Drawing.Size(118, 80)
        Me.txt_Result.TabIndex = 15
        Me.txt_Result.Visible = False
        '
        'lstResults
        '
        Me.lstResults.ItemHeight = 16
        Me.lstResults.Location = New System.Drawing.Point(368, 545)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.Size = New System.Drawing.Size(97, 52)
        Me.lstResults.TabIndex = 16
        Me.lstResults.Visible = False
        '
        'lstSymbol
        '
        Me.lstSymbol.ItemHeight = 16
        Me.lstSymbol.Location = New System.Drawing.Point(474, 545)
        Me.lstSymbol.Name = "lstSymbol"
        Me.lstSymbol.Size = New System.Drawing.Size(113, 52)
        Me.lstSymbol.TabIndex = 17
        Me.lstSymbol.Visible = False
        '
        'ddl_FileName
        '
        Me.ddl_FileName.Items.AddRange(New Object() {"http://www.tadawul.com.sa/wps/portal/!ut/p/.cmd/cs/.ce/7_0_A/.s/7_0_4AI/_s.7_0_A/7_0_4AI"})
        Me.ddl_FileName.Location = New System.Drawing.Point(265, 589)
        Me.ddl_FileName.Name = "ddl_FileName"
        Me.ddl_FileName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ddl_FileName.Size = New System.Drawing.Size(96, 24)
        Me.ddl_FileName.TabIndex = 14
        Me.ddl_FileName.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(99, 588)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(159, 23)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Do Testing"
        Me.Button1.Visible = False
        '
        'btnMetaStock
        '
        Me.btnMetaStock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMetaStock.BackColor = System.Drawing.Color.Snow
        Me.btnMetaStock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMetaStock.Font = New System.Drawing.Font("Arabic Transparent", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnMetaStock.Location = New System.Drawing.Point(368, 26)
        Me.btnMetaStock.Name = "btnMetaStock"
        Me.btnMetaStock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnMetaStock.Size = New System.Drawing.Size(148, 28)
        Me.btnMetaStock.TabIndex = 7
        Me.btnMetaStock.Text = "حفظ للميتا ستوك"
        Me.btnMetaStock.UseVisualStyleBackColor = False
        '
        'btnLoadFile
        '
        Me.btnLoadFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadFile.BackColor = System.Drawing.Color.Snow
        Me.btnLoadFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoadFile.Font = New System.Drawing.Font("Arabic Transparent", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnLoadFile.Location = New System.Drawing.Point(523, 26)
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnLoadFile.Size = New System.Drawing.Size(148, 28)
        Me.btnLoadFile.TabIndex = 6
        Me.btnLoadFile.Text = "تحميل الأسعار من ملف"
        Me.btnLoadFile.UseVisualStyleBackColor = False
        '
        'btnLoad
        '
        Me.btnLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoad.BackColor = System.Drawing.Color.Snow
        Me.btnLoad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoad.Font = New System.Drawing.Font("Arabic Transparent", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnLoad.Location = New System.Drawing.Point(678, 26)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnLoad.Size = New System.Drawing.Size(147, 28)
        Me.btnLoad.TabIndex = 5
        Me.btnLoad.Text = "تحميل الأسعار من الأنترنت"
        Me.btnLoad.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LemonChiffon
        Me.GroupBox1.Controls.Add(Me.btnMetaStock)
        Me.GroupBox1.Controls.Add(Me.btnLoadFile)
        Me.GroupBox1.Controls.Add(Me.btnLoad)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(862, 75)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ucLoadStocks
        '
        Me.Controls.Add(Me.lv_Arrows)
        Me.Controls.Add(Me.txt_Result)
        Me.Controls.Add(Me.lstResults)
        Me.Controls.Add(Me.lstSymbol)
        Me.Controls.Add(Me.ddl_FileName)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.txtChngRate)
        Me.Controls.Add(Me.txtChngAmount)
        Me.Controls.Add(Me.txtIndex)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "ucLoadStocks"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(862, 528)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
