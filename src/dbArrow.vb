' Reads single account, transfer and category values from the database, one query per call. Every
' function opens its own db on curDB, builds SQL text by concatenation, takes one value from
' ExecuteDataScalar and converts it. Each returns a default when the result is Nothing or when the
' query or conversion throws. The balance sums count only rows with INV_STATUS '1' and INV_TYPE
' '4'. String parameters are checked with IsNumeric before they go into the query text, and
' Integer ones are numeric by type.
Imports System.Data.SqlClient

Public Class dbArrow

    ''' <summary>
    ''' AccNum 0 sums ACC_BALANCE over all matching accounts, and any other value sums only that
    ''' INV_SEQ. For two matching accounts holding 100 and 250, AccNum 0 gives 350 and the second
    ''' account's number gives 250.
    ''' </summary>
    Public Shared Function getAccounts_Balance(Optional ByVal AccNum As Integer = 0) As Decimal

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getAccounts_Balance = 0

        If AccNum = 0 Then
            strSQL = strSQL & " SELECT SUM(ACC_BALANCE) AS TOTAL_BALANCE FROM Q_BALANCE "
            strSQL = strSQL & "  WHERE INV_STATUS = '1' AND INV_TYPE = '4' "
        Else
            strSQL = strSQL & " SELECT SUM(ACC_BALANCE) AS TOTAL_BALANCE FROM Q_BALANCE "
            strSQL = strSQL & "  WHERE INV_STATUS = '1' AND INV_TYPE = '4'  "
            strSQL = strSQL & "    AND INV_SEQ = " & AccNum
        End If

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                ' A DBNull result, as SUM yields when no rows match, makes Convert.ToDecimal
                ' throw, and the Catch turns that into 0 as well.
                getAccounts_Balance = Convert.ToDecimal(tmpObj)
            Else
                getAccounts_Balance = 0
            End If
        Catch ex
            getAccounts_Balance = 0
        End Try

    End Function


    ''' <summary>
    ''' Adds summed INV_BALANCE to summed DEPOSIT_AMT, using the same filter and AccNum rule as
    ''' getAccounts_Balance. If SUM(INV_BALANCE) is NULL, the whole expression is NULL, which ends
    ''' as 0 if it reaches the conversion as DBNull.
    ''' </summary>
    Public Shared Function getInvested_Balance(Optional ByVal AccNum As Integer = 0) As Decimal

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getInvested_Balance = 0

        If AccNum = 0 Then
            ' In SQL, adding two sums gives NULL if either one is NULL, so a null deposit sum
            ' counts as 0.
            strSQL = strSQL & " SELECT SUM(INV_BALANCE) + IIF(SUM(DEPOSIT_AMT) IS NULL, 0, SUM(DEPOSIT_AMT)) AS TOTAL_INVESTED FROM Q_BALANCE "
            strSQL = strSQL & "  WHERE INV_STATUS = '1' AND INV_TYPE = '4'  "
        Else
            strSQL = strSQL & " SELECT SUM(INV_BALANCE) + IIF(SUM(DEPOSIT_AMT) IS NULL, 0, SUM(DEPOSIT_AMT)) AS TOTAL_INVESTED FROM Q_BALANCE "
            strSQL = strSQL & "  WHERE INV_STATUS = '1' AND INV_TYPE = '4'  "
            strSQL = strSQL & "    AND INV_SEQ = " & AccNum
        End If

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getInvested_Balance = Convert.ToDecimal(tmpObj)
            Else
                getInvested_Balance = 0
            End If
        Catch ex
            getInvested_Balance = 0
        End Try

    End Function

    ''' <summary>
    ''' Reads one account's stored INV_BALANCE straight from T_INV_ACCOUNT, with no status or type
    ''' filter. Unlike the summing functions, AccNum 0 does not mean all accounts here: it queries
    ''' INV_SEQ = 0.
    ''' </summary>
    Public Shared Function getAccount_Balance(Optional ByVal AccNum As Integer = 0) As Decimal

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getAccount_Balance = 0

        strSQL = strSQL & " SELECT INV_BALANCE FROM T_INV_ACCOUNT "
        strSQL = strSQL & "  WHERE INV_SEQ = " & AccNum

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getAccount_Balance = Convert.ToDecimal(tmpObj)
            Else
                getAccount_Balance = 0
            End If
        Catch ex
            getAccount_Balance = 0
        End Try

    End Function

    ''' <summary>
    ''' Returns ACC_BALANCE for one INV_SEQ from Q_BALANCE without the status and type filter, and
    ''' AccNum 0 queries INV_SEQ = 0.
    ''' </summary>
    Public Shared Function getCurrent_Balance(Optional ByVal AccNum As Integer = 0) As Decimal

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getCurrent_Balance = 0

        strSQL = strSQL & " SELECT ACC_BALANCE FROM Q_BALANCE "
        strSQL = strSQL & "  WHERE INV_SEQ = " & AccNum

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getCurrent_Balance = Convert.ToDecimal(tmpObj)
            Else
                getCurrent_Balance = 0
            End If
        Catch ex
            getCurrent_Balance = 0
        End Try

    End Function


    ''' <summary>
    ''' Sums STOCKS_CUR_VALUE from Q_MYARROWS, over every row for AccNum 0 or over one INV_SEQ
    ''' otherwise; no status or type filter applies here.
    ''' </summary>
    Public Shared Function getStocks_Cur_Value(Optional ByVal AccNum As Integer = 0) As Decimal

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getStocks_Cur_Value = 0

        If AccNum = 0 Then
            strSQL = strSQL & " SELECT SUM(STOCKS_CUR_VALUE) AS STOCKS_CUR_VALUE FROM Q_MYARROWS "
        Else
            strSQL = strSQL & " SELECT SUM(STOCKS_CUR_VALUE) AS STOCKS_CUR_VALUE FROM Q_MYARROWS "
            strSQL = strSQL & "  WHERE INV_SEQ = " & AccNum
        End If

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getStocks_Cur_Value = Convert.ToDecimal(tmpObj)
            Else
                getStocks_Cur_Value = 0
            End If
        Catch ex
            getStocks_Cur_Value = 0
        End Try

    End Function

    ''' <summary>
    ''' Reads TRANSFER_NUM from Q_MAXTRANS. Unlike the other functions it returns -1, not 0, when
    ''' nothing comes back or anything throws, so callers can tell a failed read from a stored 0.
    ''' </summary>
    Public Shared Function getTransfer_Num() As Integer

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getTransfer_Num = 0

        strSQL = strSQL & " SELECT TRANSFER_NUM FROM Q_MAXTRANS "

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getTransfer_Num = Convert.ToInt32(tmpObj)
            Else
                getTransfer_Num = -1
            End If
        Catch ex
            getTransfer_Num = -1
        End Try

    End Function

    ''' <summary>
    ''' Looks up CAT_DESC1 for a category code. The Catch is empty, so a failed query leaves the
    ''' empty string set below, and a DBNull description also converts to an empty string.
    ''' </summary>
    Public Shared Function getCat_Name(ByVal cat_cd As String) As String

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getCat_Name = ""

        ' Non-numeric input returns an empty string before any query is built; numeric input goes
        ' into the SQL unquoted, exactly as given.
        If Not IsNumeric(cat_cd) Then
            Return ""
        End If

        strSQL = strSQL & " SELECT CAT_DESC1 FROM Q_CAT WHERE CAT_CDB = " & cat_cd

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getCat_Name = Convert.ToString(tmpObj)
            Else
                getCat_Name = ""
            End If
        Catch ex
        End Try

    End Function


    ''' <summary>
    ''' Returns the TRNS_ACC_CD for one side of a transfer. It returns 0 when the number is not
    ''' numeric, when nothing is found or when the read throws, because the empty Catch keeps the 0
    ''' set below.
    ''' </summary>
    Public Shared Function getTransfer_Acc(ByVal Transfer_Num As String, ByVal Trans_Type As String) As Integer

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getTransfer_Acc = 0

        If Not IsNumeric(Transfer_Num) Then
            Return 0
        End If

        ' Trans_Type is compared case-sensitively: "FROM" selects the row with TRNS_TYPE '2' and
        ' "TO" the row with '1'. Any other value leaves the SQL text empty, and a Nothing value
        ' throws here, outside the Try.
        If Trans_Type.Equals("FROM") Then
            strSQL = strSQL & " SELECT TRNS_ACC_CD FROM T_TRANS WHERE TRNS_TRANS_NUM = " & Transfer_Num
            strSQL = strSQL & "    AND TRNS_TYPE = '2' "
        ElseIf Trans_Type.Equals("TO") Then
            strSQL = strSQL & " SELECT TRNS_ACC_CD FROM T_TRANS WHERE TRNS_TRANS_NUM = " & Transfer_Num
            strSQL = strSQL & "    AND TRNS_TYPE = '1' "
        End If

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getTransfer_Acc = Convert.ToInt32(tmpObj)
            Else
                getTransfer_Acc = 0
            End If
        Catch ex
        End Try

    End Function

    ''' <summary>
    ''' Returns the BNK_NAME for account INV_SEQ from Q_BALANCE. It returns an empty string when the
    ''' code is not numeric, when the row is missing or when the query throws.
    ''' </summary>
    Public Shared Function getAccount_Name(ByVal Acc_CD As String) As String

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getAccount_Name = ""

        If Not IsNumeric(Acc_CD) Then
            Return ""
        End If

        strSQL = strSQL & " SELECT BNK_NAME FROM Q_BALANCE WHERE INV_SEQ = " & Acc_CD

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getAccount_Name = Convert.ToString(tmpObj)
            Else
                getAccount_Name = ""
            End If
        Catch ex
        End Try

    End Function

    ''' <summary>
    ''' Returns the account's INV_BANK_RATE from T_INV_ACCOUNT as a Double, unscaled. It returns 0
    ''' on non-numeric input, on no result or on an exception.
    ''' </summary>
    Public Shared Function getBank_Rate(ByVal acc_cd As String) As Double

        Dim BANK_DB As db
        Dim strSQL As String
        Dim tmpObj As Object
        Dim ex As Exception

        BANK_DB = New db(curDB)
        strSQL = ""

        tmpObj = Nothing
        getBank_Rate = 0

        If Not IsNumeric(acc_cd) Then
            Return 0
        End If

        strSQL = strSQL & " SELECT INV_BANK_RATE FROM T_INV_ACCOUNT WHERE INV_SEQ = " & acc_cd

        Try
            tmpObj = BANK_DB.ExecuteDataScalar(strSQL)
            If Not tmpObj Is Nothing Then
                getBank_Rate = Convert.ToDouble(tmpObj)
            Else
                getBank_Rate = 0
            End If
        Catch ex
        End Try

    End Function


End Class
