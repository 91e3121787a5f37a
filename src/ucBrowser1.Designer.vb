<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBrowser1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucBrowser1))
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.webBrowser1 = New System.Windows.Forms.WebBrowser
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.TSB_NEWTP = New System.Windows.Forms.ToolStripButton
        Me.TSB_TP_REMOVE = New System.Windows.Forms.ToolStripButton
        Me.TSB_FORWARD = New System.Windows.Forms.ToolStripButton
        Me.TSB_BACK = New System.Windows.Forms.ToolStripButton
        Me.TSB_REFRESH = New System.Windows.Forms.ToolStripButton
        Me.TSB_STOP = New System.Windows.Forms.ToolStripButton
        Me.TSB_GOHOME = New System.Windows.Forms.ToolStripButton
        Me.TSTXT_ADDRESS = New System.Windows.Forms.ToolStripTextBox
        Me.TSB_GO = New System.Windows.Forms.ToolStripButton
        Me.TSB_GOSEARCH = New System.Windows.Forms.ToolStripButton
        Me.DDL_WEBSITES = New System.Windows.Forms.ToolStripComboBox
        Me.tabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabControl1.Controls.Add(Me.TabPage1)
        Me.tabControl1.Location = New System.Drawing.Point(0, 28)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.RightToLeftLayout = True
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(722, 578)
        Me.tabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.webBrowser1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(714, 552)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'webBrowser1
        '
        Me.webBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webBrowser1.Location = New System.Drawing.Point(3, 3)
        Me.webBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webBrowser1.Name = "webBrowser1"
        Me.webBrowser1.Size = New System.Drawing.Size(708, 546)
        Me.webBrowser1.TabIndex = 0
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_NEWTP, Me.TSB_TP_REMOVE, Me.TSB_FORWARD, Me.TSB_BACK, Me.TSB_REFRESH, Me.TSB_STOP, Me.TSB_GOHOME, Me.TSTXT_ADDRESS, Me.TSB_GO, Me.TSB_GOSEARCH, Me.DDL_WEBSITES})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(722, 25)
        Me.ToolStrip2.TabIndex = 4
        Me.ToolStrip2.Text = "ToolStrip1"
        '
        'TSB_NEWTP
        '
        Me.TSB_NEWTP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_NEWTP.Image = My.Resources.Resources.myAddTP
        Me.TSB_NEWTP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_NEWTP.Name = "TSB_NEWTP"
        Me.TSB_NEWTP.Size = New System.Drawing.Size(23, 22)
        Me.TSB_NEWTP.Text = "New Tab"
        Me.TSB_NEWTP.ToolTipText = "أأضافة صفحه جديد"
        '
        'TSB_TP_REMOVE
        '
        Me.TSB_TP_REMOVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_TP_REMOVE.Image = My.Resources.Resources.myRemoveTP
        Me.TSB_TP_REMOVE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TP_REMOVE.Name = "TSB_TP_REMOVE"
        Me.TSB_TP_REMOVE.Size = New System.Drawing.Size(23, 22)
        Me.TSB_TP_REMOVE.Text = "Remove TP"
        Me.TSB_TP_REMOVE.ToolTipText = "حذف الصفحه الحاليه"
        '
        'TSB_FORWARD
        '
        Me.TSB_FORWARD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_FORWARD.Image = My.Resources.Resources.myForward
        Me.TSB_FORWARD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FORWARD.Name = "TSB_FORWARD"
        Me.TSB_FORWARD.Size = New System.Drawing.Size(23, 22)
        Me.TSB_FORWARD.Text = "FORWARD"
        Me.TSB_FORWARD.ToolTipText = "الذهاب الى الأمام"
        '
        'TSB_BACK
        '
        Me.TSB_BACK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_BACK.Image = My.Resources.Resources.myBack
        Me.TSB_BACK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BACK.Name = "TSB_BACK"
        Me.TSB_BACK.Size = New System.Drawing.Size(23, 22)
        Me.TSB_BACK.Text = "Back"
        Me.TSB_BACK.ToolTipText = "الذهاب الى الخلف"
        '
        'TSB_REFRESH
        '
        Me.TSB_REFRESH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_REFRESH.Image = My.Resources.Resources.myRefresh
        Me.TSB_REFRESH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_REFRESH.Name = "TSB_REFRESH"
        Me.TSB_REFRESH.Size = New System.Drawing.Size(23, 22)
        Me.TSB_REFRESH.Text = "Refresh"
        Me.TSB_REFRESH.ToolTipText = "تحديث الصفحه"
        '
        'TSB_STOP
        '
        Me.TSB_STOP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_STOP.Image = My.Resources.Resources.myStop
        Me.TSB_STOP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_STOP.Name = "TSB_STOP"
        Me.TSB_STOP.Size = New System.Drawing.Size(23, 22)
        Me.TSB_STOP.Text = "Stop"
        Me.TSB_STOP.ToolTipText = "توقف"
        '
        'TSB_GOHOME
        '
        Me.TSB_GOHOME.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_GOHOME.Image = My.Resources.Resources.myHome
        Me.TSB_GOHOME.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GOHOME.Name = "TSB_GOHOME"
        Me.TSB_GOHOME.Size = New System.Drawing.Size(23, 22)
        Me.TSB_GOHOME.Text = "Home"
        Me.TSB_GOHOME.ToolTipText = "الرئيسيه"
        '
        'TSTXT_ADDRESS
        '
        Me.TSTXT_ADDRESS.Name = "TSTXT_ADDRESS"
        Me.TSTXT_ADDRESS.Size = New System.Drawing.Size(250, 25)
        Me.TSTXT_ADDRESS.ToolTipText = "أدخل العنوان مثال: www.syvovex.com"
        '
        'TSB_GO
        '
        Me.TSB_GO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_GO.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TSB_GO.Image = CType(resources.GetObject("TSB_GO.Image"), System.Drawing.Image)
        Me.TSB_GO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GO.Name = "TSB_GO"
        Me.TSB_GO.Size = New System.Drawing.Size(36, 22)
        Me.TSB_GO.Text = "أذهب"
        Me.TSB_GO.ToolTipText = "أذهب الى العنوان الجديد"
        '
        'TSB_GOSEARCH
        '
        Me.TSB_GOSEARCH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_GOSEARCH.Image = My.Resources.Resources.myMagnify
        Me.TSB_GOSEARCH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GOSEARCH.Name = "TSB_GOSEARCH"
        Me.TSB_GOSEARCH.Size = New System.Drawing.Size(23, 22)
        Me.TSB_GOSEARCH.Text = "Go Search"
        Me.TSB_GOSEARCH.ToolTipText = "أبحث"
        '
        'DDL_WEBSITES
        '
        Me.DDL_WEBSITES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DDL_WEBSITES.Name = "DDL_WEBSITES"
        Me.DDL_WEBSITES.Size = New System.Drawing.Size(200, 25)
        Me.DDL_WEBSITES.ToolTipText = "مواقع مهمه"
        '
        'ucBrowser1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.tabControl1)
        Me.Name = "ucBrowser1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(722, 606)
        Me.tabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents webBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_NEWTP As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_TP_REMOVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_FORWARD As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_BACK As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_REFRESH As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_STOP As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_GOHOME As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSTXT_ADDRESS As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TSB_GO As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_GOSEARCH As System.Windows.Forms.ToolStripButton
    Friend WithEvents DDL_WEBSITES As System.Windows.Forms.ToolStripComboBox

End Class
