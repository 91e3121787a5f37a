<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ucBrowser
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
        Me.TAB_BROWSER = New System.Windows.Forms.TabControl
        Me.TP_BROWSE = New System.Windows.Forms.TabPage
        Me.txt_msg = New System.Windows.Forms.TextBox
        Me.WEB_BROWSER = New System.Windows.Forms.WebBrowser
        Me.LB_URLS = New System.Windows.Forms.ListBox
        Me.TP_EDIT = New System.Windows.Forms.TabPage
        Me.TAB_BROWSER.SuspendLayout()
        Me.TP_BROWSE.SuspendLayout()
        Me.SuspendLayout()
        '
        'TAB_BROWSER
        '
        Me.TAB_BROWSER.Controls.Add(Me.TP_BROWSE)
        Me.TAB_BROWSER.Controls.Add(Me.TP_EDIT)
        Me.TAB_BROWSER.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TAB_BROWSER.Location = New System.Drawing.Point(0, 0)
        Me.TAB_BROWSER.Name = "TAB_BROWSER"
        Me.TAB_BROWSER.RightToLeftLayout = True
        Me.TAB_BROWSER.SelectedIndex = 0
        Me.TAB_BROWSER.Size = New System.Drawing.Size(842, 746)
        Me.TAB_BROWSER.TabIndex = 0
        '
        'TP_BROWSE
        '
        Me.TP_BROWSE.Controls.Add(Me.txt_msg)
        Me.TP_BROWSE.Controls.Add(Me.WEB_BROWSER)
        Me.TP_BROWSE.Controls.Add(Me.LB_URLS)
        Me.TP_BROWSE.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TP_BROWSE.Location = New System.Drawing.Point(4, 25)
        Me.TP_BROWSE.Name = "TP_BROWSE"
        Me.TP_BROWSE.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_BROWSE.Size = New System.Drawing.Size(834, 717)
        Me.TP_BROWSE.TabIndex = 0
        Me.TP_BROWSE.Text = "مواقع مهمه"
        Me.TP_BROWSE.UseVisualStyleBackColor = True
        '
        'txt_msg
        '
        Me.txt_msg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_msg.Location = New System.Drawing.Point(6, 26)
        Me.txt_msg.Name = "txt_msg"
        Me.txt_msg.Size = New System.Drawing.Size(618, 27)
        Me.txt_msg.TabIndex = 2
        '
        'WEB_BROWSER
        '
        Me.WEB_BROWSER.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WEB_BROWSER.Location = New System.Drawing.Point(6, 61)
        Me.WEB_BROWSER.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WEB_BROWSER.Name = "WEB_BROWSER"
        Me.WEB_BROWSER.Size = New System.Drawing.Size(618, 631)
        Me.WEB_BROWSER.TabIndex = 1
        '
        'LB_URLS
        '
        Me.LB_URLS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_URLS.FormattingEnabled = True
        Me.LB_URLS.ItemHeight = 19
        Me.LB_URLS.Location = New System.Drawing.Point(630, 61)
        Me.LB_URLS.Name = "LB_URLS"
        Me.LB_URLS.Size = New System.Drawing.Size(198, 631)
        Me.LB_URLS.TabIndex = 0
        '
        'TP_EDIT
        '
        Me.TP_EDIT.Location = New System.Drawing.Point(4, 25)
        Me.TP_EDIT.Name = "TP_EDIT"
        Me.TP_EDIT.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_EDIT.Size = New System.Drawing.Size(834, 717)
        Me.TP_EDIT.TabIndex = 1
        Me.TP_EDIT.Text = "تعديل أضافة مواقع مهمه"
        Me.TP_EDIT.UseVisualStyleBackColor = True
        '
        'ucBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TAB_BROWSER)
        Me.Name = "ucBrowser"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(842, 746)
        Me.TAB_BROWSER.ResumeLayout(False)
        Me.TP_BROWSE.ResumeLayout(False)
        Me.TP_BROWSE.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TAB_BROWSER As System.Windows.Forms.TabControl
    Friend WithEvents TP_BROWSE As System.Windows.Forms.TabPage
    Friend WithEvents TP_EDIT As System.Windows.Forms.TabPage
    Friend WithEvents LB_URLS As System.Windows.Forms.ListBox
    Friend WithEvents txt_msg As System.Windows.Forms.TextBox
    Private WithEvents WEB_BROWSER As System.Windows.Forms.WebBrowser

End Class
