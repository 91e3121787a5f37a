Partial Class ucInvest
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tab_invest As System.Windows.Forms.TabControl
    Friend WithEvents tp_InvestAcc As System.Windows.Forms.TabPage
    Friend WithEvents lv_InvAcc As System.Windows.Forms.ListView
    Friend WithEvents lv_myArrows As System.Windows.Forms.ListView
    Friend WithEvents tp_allshares As System.Windows.Forms.TabPage
    Friend WithEvents TAB_ACC As System.Windows.Forms.TabControl
    Friend WithEvents TP_1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TLP1_TAB1_TP2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TLP2_TAB1_TP2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ddl_t2Account As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddl_t2Company As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TLP_4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents XTXT_ORIG_BALANCE As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents XTXT_CURINVEST_AMT As System.Windows.Forms.TextBox
    Friend WithEvents XTXT_CURINVEST_MARKET_AMT As System.Windows.Forms.TextBox
    Friend WithEvents XTXT_CURINV_PROFLOSS As System.Windows.Forms.TextBox
    Friend WithEvents XTXT_LAST_BALANCE As System.Windows.Forms.TextBox
    Friend WithEvents XTXT_PROFITLOSS_AMT As System.Windows.Forms.TextBox
    Friend WithEvents XTXT_PROFITLOSS_RATE As System.Windows.Forms.TextBox
    Friend WithEvents chk_ALLARROWS As System.Windows.Forms.CheckBox
    Friend WithEvents TP_2 As System.Windows.Forms.TabPage
    Friend WithEvents LV_SALES As System.Windows.Forms.ListView
    Friend WithEvents TS_TRANSLIST As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_BUY As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_SALE As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNewAcc As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_totalAmt As System.Windows.Forms.TextBox
    Friend WithEvents txt_NetRate As System.Windows.Forms.TextBox
    Friend WithEvents txt_NetAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Ztxt_BuyDate As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Ztxt_CompName As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_CompCode As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_AccNum As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Ztxt_sBUY_TOTAL_AMT As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sBUY_RATE_AMT As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sBUY_AMT As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sBUY_PRICE As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sBUY_QTY As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Ztxt_sCUR_PROFITLOSS As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sCUR_RATE_AMT As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sCUR_BUY_TOTAL As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sCUR_BUY_RATE_AMT As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sCUR_BUY_AMT As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sINHAND_QTY As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sMarket_Price As System.Windows.Forms.TextBox
    Friend WithEvents Ztxt_sPRC_LAST As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Ztxt_sPROFIT_LOSS_PCT As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TSB_DELETE As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_TOEXCEL As System.Windows.Forms.ToolStripButton
    Friend WithEvents BTN_TOEXCEL As System.Windows.Forms.Button
End Class
