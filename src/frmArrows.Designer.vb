Partial Class frmArrows
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Private WithEvents TS_MAIN As System.Windows.Forms.ToolStrip
    Private WithEvents TSB_HOME As System.Windows.Forms.ToolStripButton
    Friend WithEvents sbArrows As System.Windows.Forms.StatusStrip
    Friend WithEvents TSB_LOAD As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_PRICE_HIST As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ACCOUNTS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_BROWSER As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_LBL_MSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSP_ACCOUNTS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSP_CATEGORY As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSP_ABOUT As System.Windows.Forms.ToolStripButton
    Friend WithEvents myImageList As System.Windows.Forms.ImageList
    Friend WithEvents TSP_EXITAPP As System.Windows.Forms.ToolStripButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArrows))
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.myImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TS_MAIN = New System.Windows.Forms.ToolStrip
        Me.TSB_HOME = New System.Windows.Forms.ToolStripButton
        Me.TSB_LOAD = New System.Windows.Forms.ToolStripButton
        Me.TSB_PRICE_HIST = New System.Windows.Forms.ToolStripButton
        Me.TSB_ACCOUNTS = New System.Windows.Forms.ToolStripButton
        Me.TSB_BROWSER = New System.Windows.Forms.ToolStripButton
        Me.TSP_ACCOUNTS = New System.Windows.Forms.ToolStripButton
        Me.TSP_CATEGORY = New System.Windows.Forms.ToolStripButton
        Me.TSP_ABOUT = New System.Windows.Forms.ToolStripButton
        Me.sbArrows = New System.Windows.Forms.StatusStrip
        Me.TS_LBL_MSG = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSP_EXITAPP = New System.Windows.Forms.ToolStripButton
        Me.TS_MAIN.SuspendLayout()
        Me.sbArrows.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.Location = New System.Drawing.Point(3, 56)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(850, 492)
        Me.pnlMain.TabIndex = 12
        '
        'myImageList
        '
        Me.myImageList.ImageStream = CType(resources.GetObject("myImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.myImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.myImageList.Images.SetKeyName(0, "")
        Me.myImageList.Images.SetKeyName(1, "")
        Me.myImageList.Images.SetKeyName(2, "")
        Me.myImageList.Images.SetKeyName(3, "")
        '
        'TS_MAIN
        '
        Me.TS_MAIN.BackgroundImage = My.Resources.Resources.GreanHeader3
        Me.TS_MAIN.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TS_MAIN.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS_MAIN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_HOME, Me.TSB_LOAD, Me.TSB_PRICE_HIST, Me.TSB_ACCOUNTS, Me.TSB_BROWSER, Me.TSP_ACCOUNTS, Me.TSP_CATEGORY, Me.TSP_ABOUT, Me.TSP_EXITAPP})
        Me.TS_MAIN.Location = New System.Drawing.Point(0, 0)
        Me.TS_MAIN.Name = "TS_MAIN"
        Me.TS_MAIN.Padding = New System.Windows.Forms.Padding(0)
        Me.TS_MAIN.Size = New System.Drawing.Size(855, 55)
        Me.TS_MAIN.TabIndex = 13
        Me.TS_MAIN.Text = "ToolStrip1"
        '
        'TSB_HOME
        '
        Me.TSB_HOME.Image = My.Resources.Resources.Home128
        Me.TSB_HOME.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_HOME.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_HOME.Name = "TSB_HOME"
        Me.TSB_HOME.Size = New System.Drawing.Size(51, 52)
        Me.TSB_HOME.Tag = "btnLoad"
        Me.TSB_HOME.Text = "الرئيسيه"
        Me.TSB_HOME.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_LOAD
        '
        Me.TSB_LOAD.Image = My.Resources.Resources.Load_Arrows
        Me.TSB_LOAD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_LOAD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_LOAD.Name = "TSB_LOAD"
        Me.TSB_LOAD.Size = New System.Drawing.Size(80, 52)
        Me.TSB_LOAD.Text = " تحميل الأسعار"
        Me.TSB_LOAD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_PRICE_HIST
        '
        Me.TSB_PRICE_HIST.Image = My.Resources.Resources.Notepad
        Me.TSB_PRICE_HIST.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_PRICE_HIST.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PRICE_HIST.Name = "TSB_PRICE_HIST"
        Me.TSB_PRICE_HIST.Size = New System.Drawing.Size(89, 52)
        Me.TSB_PRICE_HIST.Text = "الأسعار التاريخبه"
        Me.TSB_PRICE_HIST.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSB_PRICE_HIST.ToolTipText = "الأسعار التاريخبه"
        '
        'TSB_ACCOUNTS
        '
        Me.TSB_ACCOUNTS.Image = My.Resources.Resources.Notes
        Me.TSB_ACCOUNTS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ACCOUNTS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ACCOUNTS.Name = "TSB_ACCOUNTS"
        Me.TSB_ACCOUNTS.Size = New System.Drawing.Size(49, 52)
        Me.TSB_ACCOUNTS.Text = "المحفظه"
        Me.TSB_ACCOUNTS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSB_ACCOUNTS.ToolTipText = "المحفظه"
        '
        'TSB_BROWSER
        '
        Me.TSB_BROWSER.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TSB_BROWSER.Image = My.Resources.Resources.IE128
        Me.TSB_BROWSER.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_BROWSER.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BROWSER.Name = "TSB_BROWSER"
        Me.TSB_BROWSER.Size = New System.Drawing.Size(66, 52)
        Me.TSB_BROWSER.Text = "مواقع مهمه"
        Me.TSB_BROWSER.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSB_BROWSER.ToolTipText = "مواقع"
        '
        'TSP_ACCOUNTS
        '
        Me.TSP_ACCOUNTS.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSP_ACCOUNTS.Image = My.Resources.Resources.Add_Records
        Me.TSP_ACCOUNTS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSP_ACCOUNTS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSP_ACCOUNTS.Name = "TSP_ACCOUNTS"
        Me.TSP_ACCOUNTS.Size = New System.Drawing.Size(47, 52)
        Me.TSP_ACCOUNTS.Text = "حسابات"
        Me.TSP_ACCOUNTS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSP_CATEGORY
        '
        Me.TSP_CATEGORY.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSP_CATEGORY.Image = My.Resources.Resources.Withdrawl
        Me.TSP_CATEGORY.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSP_CATEGORY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSP_CATEGORY.Name = "TSP_CATEGORY"
        Me.TSP_CATEGORY.Size = New System.Drawing.Size(72, 52)
        Me.TSP_CATEGORY.Text = "صيانة الفئآت"
        Me.TSP_CATEGORY.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSP_ABOUT
        '
        Me.TSP_ABOUT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSP_ABOUT.Image = My.Resources.Resources.Deposit
        Me.TSP_ABOUT.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSP_ABOUT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSP_ABOUT.Name = "TSP_ABOUT"
        Me.TSP_ABOUT.Size = New System.Drawing.Size(77, 52)
        Me.TSP_ABOUT.Text = "تفعيل البرنامج"
        Me.TSP_ABOUT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sbArrows
        '
        Me.sbArrows.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LBL_MSG})
        Me.sbArrows.Location = New System.Drawing.Point(0, 552)
        Me.sbArrows.Name = "sbArrows"
        Me.sbArrows.Size = New System.Drawing.Size(855, 22)
        Me.sbArrows.TabIndex = 14
        Me.sbArrows.Text = "StatusStrip1"
        '
        'TS_LBL_MSG
        '
        Me.TS_LBL_MSG.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_LBL_MSG.Name = "TS_LBL_MSG"
        Me.TS_LBL_MSG.Size = New System.Drawing.Size(31, 17)
        Me.TS_LBL_MSG.Text = "جاهز"
        '
        'TSP_EXITAPP
        '
        Me.TSP_EXITAPP.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSP_EXITAPP.Image = My.Resources.Resources.Exit_Win
        Me.TSP_EXITAPP.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSP_EXITAPP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSP_EXITAPP.Name = "TSP_EXITAPP"
        Me.TSP_EXITAPP.Size = New System.Drawing.Size(45, 52)
        Me.TSP_EXITAPP.Text = "الخروج"
        Me.TSP_EXITAPP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSP_EXITAPP.ToolTipText = "الخروج البرنامج"
        '
        'frmArrows
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(855, 574)
        Me.Controls.Add(Me.sbArrows)
        Me.Controls.Add(Me.TS_MAIN)
        Me.Controls.Add(Me.pnlMain)
        Me.MinimumSize = New System.Drawing.Size(863, 608)
        Me.Name = "frmArrows"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "برنامج تحميل الأسهم السعوديه من تداول (www.stocks-portfolio.example)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TS_MAIN.ResumeLayout(False)
        Me.TS_MAIN.PerformLayout()
        Me.sbArrows.ResumeLayout(False)
        Me.sbArrows.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
