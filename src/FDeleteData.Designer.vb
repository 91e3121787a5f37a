<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDeleteData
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
        Me.chkSale = New System.Windows.Forms.CheckBox()
        Me.chkBuy = New System.Windows.Forms.CheckBox()
        Me.chkTrans = New System.Windows.Forms.CheckBox()
        Me.chkAccounts = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkSale
        '
        Me.chkSale.AutoSize = True
        Me.chkSale.Location = New System.Drawing.Point(47, 44)
        Me.chkSale.Name = "chkSale"
        Me.chkSale.Size = New System.Drawing.Size(140, 17)
        Me.chkSale.TabIndex = 0
        Me.chkSale.Text = "Delete Sales Table Data"
        Me.chkSale.UseVisualStyleBackColor = True
        '
        'chkBuy
        '
        Me.chkBuy.AutoSize = True
        Me.chkBuy.Location = New System.Drawing.Point(47, 69)
        Me.chkBuy.Name = "chkBuy"
        Me.chkBuy.Size = New System.Drawing.Size(133, 17)
        Me.chkBuy.TabIndex = 1
        Me.chkBuy.Text = "Delete Buy Table Data"
        Me.chkBuy.UseVisualStyleBackColor = True
        '
        'chkTrans
        '
        Me.chkTrans.AutoSize = True
        Me.chkTrans.Location = New System.Drawing.Point(47, 94)
        Me.chkTrans.Name = "chkTrans"
        Me.chkTrans.Size = New System.Drawing.Size(176, 17)
        Me.chkTrans.TabIndex = 2
        Me.chkTrans.Text = "Delete Transactions Table Data"
        Me.chkTrans.UseVisualStyleBackColor = True
        '
        'chkAccounts
        '
        Me.chkAccounts.AutoSize = True
        Me.chkAccounts.Location = New System.Drawing.Point(47, 119)
        Me.chkAccounts.Name = "chkAccounts"
        Me.chkAccounts.Size = New System.Drawing.Size(159, 17)
        Me.chkAccounts.TabIndex = 3
        Me.chkAccounts.Text = "Delete Accounts Table Data"
        Me.chkAccounts.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button1.Location = New System.Drawing.Point(47, 162)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Delete Data"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnExit.Location = New System.Drawing.Point(47, 202)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(140, 23)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "&Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'FDeleteData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chkAccounts)
        Me.Controls.Add(Me.chkTrans)
        Me.Controls.Add(Me.chkBuy)
        Me.Controls.Add(Me.chkSale)
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Name = "FDeleteData"
        Me.Text = "FDeleteData"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSale As System.Windows.Forms.CheckBox
    Friend WithEvents chkBuy As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrans As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccounts As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
