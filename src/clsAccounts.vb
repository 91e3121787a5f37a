' Computes seven portfolio figures once, at construction, either across all active accounts or for
' one account id, and exposes them as read-only Decimal properties. Each constructor runs seven
' private calc methods. Each one builds its own SQL against Q_BALANCE or Q_MYARROWS, asks _db for
' one scalar, and stores it in its own backing field. No method reads a field another one writes,
' so their order does not change the results. The values are a snapshot: nothing recomputes them
' later, so a new instance is needed to see fresh data.
Option Explicit On 
Option Strict On
Imports System.Data.OleDb

Public Class clsAccounts
    ''' <summary>
    ''' _db is created with an empty connection string, and every calc query in this class goes
    ''' through it.
    ''' </summary>
    Private _db As New db("")
    Private _dtAccounts As DataTable
    Private _bInvest As Boolean = True

    ''' <summary>
    ''' Each calc runs with its default empty account, so every figure is a total over all active
    ''' rows.
    ''' </summary>
    Public Sub New(Optional ByVal bInvest As Boolean = True)
        _bInvest = bInvest

        calcInvestTotal()
        calcPurchasePower()
        calcProfitAmount()
        calcProfitPCT()
        calcCurInvestAmount()
        calcCurMarkertAmount()
        calcCurInvestPCT()
    End Sub

    ''' <summary>
    ''' Each calc turns an id of "0" into empty, so "0" gives the same all-accounts totals as the
    ''' other constructor.
    ''' </summary>
    Public Sub New(ByVal sAccountID As String, Optional ByVal bInvest As Boolean = True)
        _bInvest = bInvest

        ' The id is pasted into the SQL unquoted, so a non-empty, non-numeric id stops
        ' construction here and every property stays 0. An empty id falls through to the
        ' all-accounts queries.
        If (Not String.IsNullOrEmpty(sAccountID) AndAlso Not IsNumeric(sAccountID)) Then Return

        calcInvestTotal(sAccountID)
        calcPurchasePower(sAccountID)
        calcProfitAmount(sAccountID)
        calcProfitPCT(sAccountID)
        calcCurInvestAmount(sAccountID)
        calcCurMarkertAmount(sAccountID)
        calcCurInvestPCT(sAccountID)
    End Sub

    ''' <summary>
    ''' Invested amount is opening balance plus deposits minus withdrawals, over active rows
    ''' (INV_STATUS '1'). Example: balance 1000, deposits 200 and withdrawals 50 give 1150. Without
    ''' an account, each column is summed over all active rows first.
    ''' </summary>
    Private Sub calcInvestTotal(Optional ByVal sAccount As String = "")
        Dim sSQL As String = "", oResult As Object = Nothing
        If (sAccount.Equals("0")) Then sAccount = String.Empty

        If (Not String.IsNullOrEmpty(sAccount)) Then
            sSQL &= " SELECT INV_BALANCE + DEPOSIT_TRANS - WITHDRAWAL_TRANS AS InvestAmount "
            sSQL &= " FROM Q_BALANCE WHERE INV_SEQ = " & sAccount
            sSQL &= "  AND INV_STATUS ='1' "
        Else
            sSQL &= " SELECT SUM(INV_BALANCE) + SUM(DEPOSIT_TRANS) - SUM(WITHDRAWAL_TRANS) AS InvestAmount "
            sSQL &= "   FROM Q_BALANCE WHERE INV_STATUS ='1' "
        End If
        ' If the call yields DBNull, Convert.ToDecimal throws. The catch then leaves the field at
        ' its prior value, which is 0 from its initializer. Every calc below behaves the same way.
        Try
            oResult = _db.ExecuteDataScalar(sSQL)
            If (oResult IsNot Nothing) Then
                _مجموع_الاستثمارات = Convert.ToDecimal(oResult)
            Else
                _مجموع_الاستثمارات = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Purchase power reads ACC_BALANCE from Q_BALANCE: the one account's row, or the sum over all
    ''' active rows.
    ''' </summary>
    Private Sub calcPurchasePower(Optional ByVal sAccount As String = "")
        Dim sSQL As String = "", oResult As Object = Nothing
        If (sAccount.Equals("0")) Then sAccount = String.Empty

        If (Not String.IsNullOrEmpty(sAccount)) Then
            sSQL &= " SELECT ACC_BALANCE AS PurchasePower "
            sSQL &= " FROM Q_BALANCE WHERE INV_SEQ = " & sAccount
            sSQL &= "  AND INV_STATUS ='1' "

            If (_bInvest) Then
            End If

        Else
            sSQL &= " SELECT SUM(ACC_BALANCE) AS PurchasePower "
            sSQL &= "   FROM Q_BALANCE WHERE INV_STATUS ='1' "

            If (_bInvest) Then
            End If
        End If

        Try
            oResult = _db.ExecuteDataScalar(sSQL)
            If (oResult IsNot Nothing) Then
                _القوه_الشرائيه = Convert.ToDecimal(oResult)
            Else
                _القوه_الشرائيه = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums CI_PROFIT_LOSS over Q_MYARROWS rows with CI_INHAND_QTY above 0. The account filter here
    ''' is BI_BUY_INV_SEQ, not the INV_SEQ used by the Q_BALANCE queries.
    ''' </summary>
    Private Sub calcProfitAmount(Optional ByVal sAccount As String = "")
        Dim sSQL As String = "", oResult As Object = Nothing
        If (sAccount.Equals("0")) Then sAccount = String.Empty

        If (String.IsNullOrEmpty(sAccount)) Then
            sSQL &= " SELECT SUM(CI_PROFIT_LOSS) FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
        Else
            sSQL &= " SELECT SUM(CI_PROFIT_LOSS) FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
            sSQL &= " AND BI_BUY_INV_SEQ = " & sAccount
        End If

        Try
            oResult = _db.ExecuteDataScalar(sSQL)
            If (oResult IsNot Nothing) Then
                _مجموع_مبلغ_الارباح = Convert.ToDecimal(oResult)
            Else
                _مجموع_مبلغ_الارباح = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Computes (market + sales - buy) / (market + sales) * 100, using sums over rows still held.
    ''' Example: market 1200, sales 300 and buy 1000 give 500 / 1500 * 100 = 33.33.
    ''' </summary>
    Private Sub calcProfitPCT(Optional ByVal sAccount As String = "")
        Dim sSQL As String = "", oResult As Object = Nothing
        If (sAccount.Equals("0")) Then sAccount = String.Empty

        If (String.IsNullOrEmpty(sAccount)) Then
            sSQL &= " SELECT ((SUM(CI_MARKET_PRICE) + SUM(SI_SAL2_TOTAL)) - SUM(BI_BUY_TOTAL))/(SUM(CI_MARKET_PRICE) + SUM(SI_SAL2_TOTAL)) * 100 AS ProfitPCT FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
        Else
            sSQL &= " SELECT ((SUM(CI_MARKET_PRICE) + SUM(SI_SAL2_TOTAL)) - SUM(BI_BUY_TOTAL))/(SUM(CI_MARKET_PRICE) + SUM(SI_SAL2_TOTAL)) * 100 AS ProfitPCT FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
            sSQL &= " AND BI_BUY_INV_SEQ = " & sAccount
        End If

        Try
            oResult = _db.ExecuteDataScalar(sSQL)
            If (oResult IsNot Nothing) Then
                _مجموع_نسبة_الارباح = Convert.ToDecimal(oResult)
            Else
                _مجموع_نسبة_الارباح = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums CUR_BUY_TOTAL over rows still held, for all accounts or for the one buying account.
    ''' </summary>
    Private Sub calcCurInvestAmount(Optional ByVal sAccount As String = "")
        Dim sSQL As String = "", oResult As Object = Nothing
        If (sAccount.Equals("0")) Then sAccount = String.Empty

        If (String.IsNullOrEmpty(sAccount)) Then
            sSQL &= " SELECT SUM(CUR_BUY_TOTAL) FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
        Else
            sSQL &= " SELECT SUM(CUR_BUY_TOTAL) FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
            sSQL &= " AND BI_BUY_INV_SEQ = " & sAccount
        End If

        Try
            oResult = _db.ExecuteDataScalar(sSQL)
            If (oResult IsNot Nothing) Then
                _مبلغ_الاستثمار_الحالي = Convert.ToDecimal(oResult)
            Else
                _مبلغ_الاستثمار_الحالي = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums CI_MARKET_PRICE over rows still held. The same sum is the divisor in both percentage
    ''' queries.
    ''' </summary>
    Private Sub calcCurMarkertAmount(Optional ByVal sAccount As String = "")
        Dim sSQL As String = "", oResult As Object = Nothing
        If (sAccount.Equals("0")) Then sAccount = String.Empty

        If (String.IsNullOrEmpty(sAccount)) Then
            sSQL &= " SELECT SUM(CI_MARKET_PRICE) FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
        Else
            sSQL &= " SELECT SUM(CI_MARKET_PRICE) FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
            sSQL &= " AND BI_BUY_INV_SEQ = " & sAccount
        End If

        Try
            oResult = _db.ExecuteDataScalar(sSQL)
            If (oResult IsNot Nothing) Then
                _القيمه_السوقيه_للاستثمار = Convert.ToDecimal(oResult)
            Else
                _القيمه_السوقيه_للاستثمار = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Computes (market - current cost) / market * 100. Example: market 1200 and CUR_BUY_TOTAL 1000
    ''' give 200 / 1200 * 100 = 16.67. A market value below cost gives a negative result.
    ''' </summary>
    Private Sub calcCurInvestPCT(Optional ByVal sAccount As String = "")
        Dim sSQL As String = "", oResult As Object = Nothing
        If (sAccount.Equals("0")) Then sAccount = String.Empty

        If (String.IsNullOrEmpty(sAccount)) Then
            sSQL &= " SELECT ((SUM(CI_MARKET_PRICE)-SUM(CUR_BUY_TOTAL))/SUM(CI_MARKET_PRICE))*100 AS CurProfitPCT "
            sSQL &= " FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
        Else
            sSQL &= " SELECT ((SUM(CI_MARKET_PRICE)-SUM(CUR_BUY_TOTAL))/SUM(CI_MARKET_PRICE))*100 AS CurProfitPCT "
            sSQL &= " FROM Q_MYARROWS WHERE CI_INHAND_QTY > 0 "
            sSQL &= " AND BI_BUY_INV_SEQ = " & sAccount
        End If

        Try
            oResult = _db.ExecuteDataScalar(sSQL)
            If (oResult IsNot Nothing) Then
                _نسبة_رخ_الاستثمار_الحالي = Convert.ToDecimal(oResult)
            Else
                _نسبة_رخ_الاستثمار_الحالي = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The backing fields start at 0 and only the calc methods write them during construction, so a
    ''' failed or skipped query shows as 0.
    ''' </summary>
    Private _مجموع_الاستثمارات As Decimal = 0
    Public ReadOnly Property مجموع_الاستثمارات() As Decimal
        Get
            Return _مجموع_الاستثمارات
        End Get
    End Property

    Private _القوه_الشرائيه As Decimal = 0
    Public ReadOnly Property القوه_الشرائيه() As Decimal
        Get
            Return _القوه_الشرائيه
        End Get
    End Property

    Private _مجموع_مبلغ_الارباح As Decimal = 0
    Public ReadOnly Property مجموع_مبلغ_الارباح() As Decimal
        Get
            Return _مجموع_مبلغ_الارباح
        End Get
    End Property

    Private _مجموع_نسبة_الارباح As Decimal = 0
    Public ReadOnly Property مجموع_نسبة_الارباح() As Decimal
        Get
            Return _مجموع_نسبة_الارباح
        End Get
    End Property

    Private _مبلغ_الاستثمار_الحالي As Decimal = 0
    Public ReadOnly Property مبلغ_الاستثمار_الحالي() As Decimal
        Get
            Return _مبلغ_الاستثمار_الحالي
        End Get
    End Property

    Private _القيمه_السوقيه_للاستثمار As Decimal = 0
    Public ReadOnly Property القيمه_السوقيه_للاستثمار() As Decimal
        Get
            Return _القيمه_السوقيه_للاستثمار
        End Get
    End Property

    Private _نسبة_رخ_الاستثمار_الحالي As Decimal = 0
    Public ReadOnly Property نسبة_رخ_الاستثمار_الحالي() As Decimal
        Get
            Return _نسبة_رخ_الاستثمار_الحالي
        End Get
    End Property
End Class
