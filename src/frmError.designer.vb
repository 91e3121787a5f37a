<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmError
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
        Me.txt_ErrMsg = New System.Windows.Forms.TextBox()
        Me.txt_ErrSource = New System.Windows.Forms.TextBox()
        Me.txt_ErrStackTrack = New System.Windows.Forms.TextBox()
        Me.txt_ErrSQL = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txt_ErrMsg
        '
        Me.txt_ErrMsg.Location = New System.Drawing.Point(12, 37)
        Me.txt_ErrMsg.Multiline = True
        Me.txt_ErrMsg.Name = "txt_ErrMsg"
        Me.txt_ErrMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ErrMsg.Size = New System.Drawing.Size(601, 94)
        Me.txt_ErrMsg.TabIndex = 0
        '
        'txt_ErrSource
        '
        Me.txt_ErrSource.Location = New System.Drawing.Point(12, 155)
        Me.txt_ErrSource.Multiline = True
        Me.txt_ErrSource.Name = "txt_ErrSource"
        Me.txt_ErrSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ErrSource.Size = New System.Drawing.Size(601, 63)
        Me.txt_ErrSource.TabIndex = 1
        '
        'txt_ErrStackTrack
        '
        Me.txt_ErrStackTrack.Location = New System.Drawing.Point(12, 246)
        Me.txt_ErrStackTrack.Multiline = True
        Me.txt_ErrStackTrack.Name = "txt_ErrStackTrack"
        Me.txt_ErrStackTrack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ErrStackTrack.Size = New System.Drawing.Size(601, 59)
        Me.txt_ErrStackTrack.TabIndex = 2
        '
        'txt_ErrSQL
        '
        Me.txt_ErrSQL.Location = New System.Drawing.Point(12, 333)
        Me.txt_ErrSQL.Multiline = True
        Me.txt_ErrSQL.Name = "txt_ErrSQL"
        Me.txt_ErrSQL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ErrSQL.Size = New System.Drawing.Size(601, 136)
        Me.txt_ErrSQL.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(520, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Error Message"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(532, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Error Source"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(539, 227)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "StackTrace"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(550, 314)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "SQL Text"
        '
        'btn_Exit
        '
        Me.btn_Exit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.Location = New System.Drawing.Point(12, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(75, 29)
        Me.btn_Exit.TabIndex = 8
        Me.btn_Exit.Text = "خروج"
        Me.btn_Exit.UseVisualStyleBackColor = True
        '
        'frmError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 481)
        Me.Controls.Add(Me.btn_Exit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_ErrSQL)
        Me.Controls.Add(Me.txt_ErrStackTrack)
        Me.Controls.Add(Me.txt_ErrSource)
        Me.Controls.Add(Me.txt_ErrMsg)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmError"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmError"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_ErrMsg As System.Windows.Forms.TextBox
    Friend WithEvents txt_ErrSource As System.Windows.Forms.TextBox
    Friend WithEvents txt_ErrStackTrack As System.Windows.Forms.TextBox
    Friend WithEvents txt_ErrSQL As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
End Class
