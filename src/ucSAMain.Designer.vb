<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSAMain
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnDeleteData As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents wb_main As System.Windows.Forms.WebBrowser
    Friend WithEvents pnlSAMain As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlSAMain = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btnDeleteData = New System.Windows.Forms.Button()
        Me.wb_main = New System.Windows.Forms.WebBrowser()
        Me.pnlSAMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSAMain
        '
        Me.pnlSAMain.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSAMain.Controls.Add(Me.SplitContainer1)
        Me.pnlSAMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSAMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlSAMain.Name = "pnlSAMain"
        Me.pnlSAMain.Size = New System.Drawing.Size(778, 509)
        Me.pnlSAMain.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnDeleteData)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.wb_main)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(778, 509)
        Me.SplitContainer1.SplitterDistance = 130
        Me.SplitContainer1.TabIndex = 1
        '
        'btnDeleteData
        '
        Me.btnDeleteData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteData.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnDeleteData.Location = New System.Drawing.Point(32, 18)
        Me.btnDeleteData.Name = "btnDeleteData"
        Me.btnDeleteData.Size = New System.Drawing.Size(73, 63)
        Me.btnDeleteData.TabIndex = 0
        Me.btnDeleteData.Text = "حــذف بـيـانات الـجــداول"
        Me.btnDeleteData.UseVisualStyleBackColor = True
        Me.btnDeleteData.Visible = False
        '
        'wb_main
        '
        Me.wb_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb_main.Location = New System.Drawing.Point(0, 0)
        Me.wb_main.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb_main.Name = "wb_main"
        Me.wb_main.Size = New System.Drawing.Size(644, 509)
        Me.wb_main.TabIndex = 0
        '
        'ucSAMain
        '
        Me.Controls.Add(Me.pnlSAMain)
        Me.Name = "ucSAMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(778, 509)
        Me.pnlSAMain.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
