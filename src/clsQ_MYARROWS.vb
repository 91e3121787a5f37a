' Reads rows of the Q_MYARROWS query into string fields and tables through a db helper that the
' constructor builds from the given connection string or from sbModule.curDB. A non-empty record
' sequence given to the constructor is stored in sBI_BUY_SEQ and loaded at once by getOneMYARROWS,
' which copies the matching row into every public field. getAllMYARROWS and executeSQL return
' tables and leave the fields alone. Each query method swallows its exceptions and returns
' whatever table it holds, possibly Nothing, and errorMsg is never assigned here.
Imports System.Data.OleDb

Public Class clsQ_MYARROWS
    ''' <summary>
    ''' Each field holds one column of the current row as text; all start as empty strings, and
    ''' sBI_BUY_SEQ also serves as the key that getOneMYARROWS looks up.
    ''' </summary>
    Public sBI_BUY_SEQ As String = ""
    Public sBI_BUY_INV_SEQ As String = ""
    Public sBI_BUY_DATE As String = ""
    Public sBI_BUY_COMP_CD As String = ""
    Public sBI_BUY_QTY As String = ""
    Public sBI_BUY_PRICE As String = ""
    Public sBI_BUY_RATE As String = ""
    Public sBI_BUY_NETBANK As String = ""
    Public sBI_BUY_AMT As String = ""
    Public sBI_BUY_RATE_AMT As String = ""
    Public sBI_BUY_TOTAL As String = ""

    Public sCUR_BUY_AMT As String = ""
    Public sCUR_BUY_RATE_AMT As String = ""
    Public sCUR_BUY_TOTAL As String = ""

    Public sSI_SAL2_QTY As String = ""
    Public sSI_SAL2_AMT As String = ""
    Public sSI_SAL2_RATE_AMT As String = ""
    Public sSI_SAL2_TOTAL As String = ""

    Public sCI_INHAND_QTY As String = ""
    Public sCI_COMP_NAME As String = ""
    Public sCI_PRC_LAST As String = ""
    Public sCI_MARKET_PRICE_COMISSION As String = ""
    Public sCI_MARKET_PRICE As String = ""
    Public sCI_PROFIT_LOSS As String = ""
    Public sCI_PROFIT_LOSS_PCT As String = ""
    Public sCI_INV_ONLINE_RATE As String = ""

    Public sBNK_NAME As String = ""
    Public sINV_BALANCE As String = ""
    Public sINV_ACC_NUM As String = ""
    Public sINV_MINCOM_AMT As String = ""
    Public sINV_ONLINE_RATE As String = ""

    Private _db As db

    Public errorMsg As String = ""


    ''' <summary>
    ''' Numbers the 31 column names from 0 in field order, from BI_BUY_SEQ = 0 to INV_ONLINE_RATE =
    ''' 30.
    ''' </summary>
    Public Enum CNames
        BI_BUY_SEQ = 0
        BI_BUY_INV_SEQ
        BI_BUY_DATE
        BI_BUY_COMP_CD
        BI_BUY_QTY
        BI_BUY_PRICE
        BI_BUY_RATE
        BI_BUY_NETBANK
        BI_BUY_AMT
        BI_BUY_RATE_AMT
        BI_BUY_TOTAL
        CUR_BUY_AMT
        CUR_BUY_RATE_AMT
        CUR_BUY_TOTAL
        SI_SAL2_QTY
        SI_SAL2_AMT
        SI_SAL2_RATE_AMT
        SI_SAL2_TOTAL
        CI_INHAND_QTY
        CI_COMP_NAME
        CI_PRC_LAST
        CI_MARKET_PRICE_COMISSION
        CI_MARKET_PRICE
        CI_PROFIT_LOSS
        CI_PROFIT_LOSS_PCT
        CI_INV_ONLINE_RATE
        BNK_NAME
        INV_BALANCE
        INV_ACC_NUM
        INV_MINCOM_AMT
        INV_ONLINE_RATE
    End Enum


    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")

        If String.IsNullOrEmpty(conString) Then
            _db = New db(sbModule.curDB)
        Else
            _db = New db(conString)
        End If

        ' The key is stored before the load because getOneMYARROWS builds its WHERE clause from
        ' sBI_BUY_SEQ; if the load fails, the key stays set and the other fields keep their
        ' defaults.
        If Not String.IsNullOrEmpty(RecordSeq) Then
            Me.sBI_BUY_SEQ = RecordSeq
            getOneMYARROWS()
        End If

    End Sub



    ''' <summary>
    ''' iAccNum 0 means no account filter, otherwise rows must have BI_BUY_INV_SEQ equal to it;
    ''' bAllArrows False also demands CI_INHAND_QTY &gt; 0. Example: 5 with False gives WHERE
    ''' BI_BUY_INV_SEQ = 5 AND CI_INHAND_QTY &gt; 0.
    ''' </summary>
    Public Function getAllMYARROWS(Optional ByVal iAccNum As Integer = 0, Optional ByVal bAllArrows As Boolean = False) As DataTable
        Dim dt As DataTable = Nothing
        Dim sSQL As String = ""

        If iAccNum = 0 Then
            If bAllArrows = False Then
                sSQL &= " SELECT * FROM Q_MYARROWS "
                sSQL &= "  WHERE CI_INHAND_QTY > 0 "
            ElseIf bAllArrows = True Then
                sSQL &= " SELECT * FROM Q_MYARROWS "
            End If
        Else
            If bAllArrows = False Then
                sSQL &= " SELECT * FROM Q_MYARROWS "
                sSQL &= "  WHERE BI_BUY_INV_SEQ = " & iAccNum
                sSQL &= "    AND CI_INHAND_QTY > 0 "
            ElseIf bAllArrows = True Then
                sSQL &= " SELECT * FROM Q_MYARROWS "
                sSQL &= "  WHERE BI_BUY_INV_SEQ = " & iAccNum
            End If
        End If

        ' A failed query leaves dt as Nothing, and that is what the caller gets.
        Try
            dt = _db.FillDataset(sSQL).Tables(0)
        Catch ex As Exception

        End Try

        Return dt
    End Function

    Public Function getOneMYARROWS(Optional ByVal SeqID As String = "") As DataTable
        Dim dt As DataTable = Nothing
        Dim sSQL As String = ""

        sSQL &= " SELECT * FROM Q_MYARROWS "

        Try
            ' The clause is built inside the Try, so a blank or non-numeric key throws here and is
            ' caught; no query runs and Nothing is returned.
            sSQL &= " WHERE BI_BUY_SEQ = " & SqlInteger(Me.sBI_BUY_SEQ)

            dt = _db.FillDataset(sSQL).Tables(0)

            If Not dt Is Nothing Then
                Dim dr As DataRow = Nothing

                ' With no matching row this indexing throws; the catch absorbs it, the fields keep
                ' their previous values, and the empty table is still returned because dt was
                ' already assigned.
                dr = dt.Rows(0)

                ' Each column passes through db.FixDBNull with "" as the fallback; the key field
                ' is overwritten too, with the value read back.
                Me.sBI_BUY_SEQ = db.FixDBNull(dr.Item("BI_BUY_SEQ"), "")
                Me.sBI_BUY_INV_SEQ = db.FixDBNull(dr.Item("BI_BUY_INV_SEQ"), "")
                Me.sBI_BUY_DATE = db.FixDBNull(dr.Item("BI_BUY_DATE"), "")
                Me.sBI_BUY_COMP_CD = db.FixDBNull(dr.Item("BI_BUY_COMP_CD"), "")
                Me.sBI_BUY_QTY = db.FixDBNull(dr.Item("BI_BUY_QTY"), "")
                Me.sBI_BUY_PRICE = db.FixDBNull(dr.Item("BI_BUY_PRICE"), "")
                Me.sBI_BUY_RATE = db.FixDBNull(dr.Item("BI_BUY_RATE"), "")
                Me.sBI_BUY_NETBANK = db.FixDBNull(dr.Item("BI_BUY_NETBANK"), "")
                Me.sBI_BUY_AMT = db.FixDBNull(dr.Item("BI_BUY_AMT"), "")
                Me.sBI_BUY_RATE_AMT = db.FixDBNull(dr.Item("BI_BUY_RATE_AMT"), "")
                Me.sBI_BUY_TOTAL = db.FixDBNull(dr.Item("BI_BUY_TOTAL"), "")
                Me.sCUR_BUY_AMT = db.FixDBNull(dr.Item("CUR_BUY_AMT"), "")
                Me.sCUR_BUY_RATE_AMT = db.FixDBNull(dr.Item("CUR_BUY_RATE_AMT"), "")
                Me.sCUR_BUY_TOTAL = db.FixDBNull(dr.Item("CUR_BUY_TOTAL"), "")
                Me.sSI_SAL2_QTY = db.FixDBNull(dr.Item("SI_SAL2_QTY"), "")
                Me.sSI_SAL2_AMT = db.FixDBNull(dr.Item("SI_SAL2_AMT"), "")
                Me.sSI_SAL2_RATE_AMT = db.FixDBNull(dr.Item("SI_SAL2_RATE_AMT"), "")
                Me.sSI_SAL2_TOTAL = db.FixDBNull(dr.Item("SI_SAL2_TOTAL"), "")
                Me.sCI_INHAND_QTY = db.FixDBNull(dr.Item("CI_INHAND_QTY"), "")
                Me.sCI_COMP_NAME = db.FixDBNull(dr.Item("CI_COMP_NAME"), "")
                Me.sCI_PRC_LAST = db.FixDBNull(dr.Item("CI_PRC_LAST"), "")
                Me.sCI_MARKET_PRICE_COMISSION = db.FixDBNull(dr.Item("CI_MARKET_PRICE_COMISSION"), "")
                Me.sCI_MARKET_PRICE = db.FixDBNull(dr.Item("CI_MARKET_PRICE"), "")
                Me.sCI_PROFIT_LOSS = db.FixDBNull(dr.Item("CI_PROFIT_LOSS"), "")
                Me.sCI_PROFIT_LOSS_PCT = db.FixDBNull(dr.Item("CI_PROFIT_LOSS_PCT"), "")
                Me.sCI_INV_ONLINE_RATE = db.FixDBNull(dr.Item("CI_INV_ONLINE_RATE"), "")
                Me.sBNK_NAME = db.FixDBNull(dr.Item("BNK_NAME"), "")
                Me.sINV_BALANCE = db.FixDBNull(dr.Item("INV_BALANCE"), "")
                Me.sINV_ACC_NUM = db.FixDBNull(dr.Item("INV_ACC_NUM"), "")
                Me.sINV_MINCOM_AMT = db.FixDBNull(dr.Item("INV_MINCOM_AMT"), "")
                Me.sINV_ONLINE_RATE = db.FixDBNull(dr.Item("INV_ONLINE_RATE"), "")
            End If
        Catch ex As Exception

        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Parses as a 64-bit integer in the current culture, allowing surrounding white space and a
    ''' leading sign, and writes it back in invariant form. Example: " 42 " becomes "42"; "" or
    ''' "abc" throws FormatException, and values past the Long range throw OverflowException.
    ''' </summary>
    Private Shared Function SqlInteger(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.CurrentCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Runs the caller's query text as given and returns its first table, or Nothing if it throws.
    ''' </summary>
    Public Function executeSQL(ByVal sSQL As String) As DataTable
        Dim dt As DataTable = Nothing

        Try
            dt = _db.FillDataset(sSQL).Tables(0)
        Catch ex As Exception

        End Try

        Return dt
    End Function


End Class
