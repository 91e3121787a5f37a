' Reads the Q_MYARROWS query into string fields and tables through a db helper chosen in the
' constructor, using a column set keyed by BUY_SEQ. A non-empty record sequence given to the
' constructor is stored in sBUY_SEQ and loaded at once by getOneMYARROWS, which copies each column
' into its field. getAllMYARROWS returns every row, and executeSQL runs caller-supplied query
' text; both return Nothing when the query throws. Only getOneMYARROWS reports failures, by
' copying the exception message into errorMsg.
Imports System.Data.OleDb

Public Class clsQ_MYARROWS_OLD
    Public sBUY_SEQ As String = ""
    Public sINV_SEQ As String = ""
    Public sINV_ACC_NUM As String = ""
    Public sCOMP_CODE As String = ""
    Public sCOMP_NAME As String = ""
    Public sBUY_DATE As String = ""
    Public sBUY_QTY As String = ""
    Public sBUY_PRICE As String = ""
    Public sBUY_AMT As String = ""
    Public sBUY_RATE_AMT As String = ""
    Public sBUY_TOTAL_AMT As String = ""
    Public sSAL2_QTY As String = ""
    Public sSAL2_AVRG As String = ""
    Public sSAL2_AMT As String = ""
    Public sSAL2_RATE_AMT As String = ""
    Public sSAL2_TOTAL As String = ""
    Public sPROFIT_LOSS As String = ""
    Public sINHAND_QTY As String = ""
    Public sCUR_BUY_AMT As String = ""
    Public sCUR_BUY_RATE_AMT As String = ""
    Public sCUR_BUY_TOTAL As String = ""
    Public sPRC_LAST As String = ""
    Public sSTOCKS_CUR_VALUE As String = ""
    Public sCUR_RATE_AMT As String = ""
    Public sCUR_PROFITLOSS As String = ""

    Private _db As db

    Public errorMsg As String = ""


    ''' <summary>
    ''' Numbers the 25 column names from 0 in field order, from BUY_SEQ = 0 to CUR_PROFITLOSS = 24.
    ''' </summary>
    Public Enum CNames
        BUY_SEQ = 0
        INV_SEQ
        INV_ACC_NUM
        COMP_CODE
        COMP_NAME
        BUY_DATE
        BUY_QTY
        BUY_PRICE
        BUY_AMT
        BUY_RATE_AMT
        BUY_TOTAL_AMT
        SAL2_QTY
        SAL2_AVRG
        SAL2_AMT
        SAL2_RATE_AMT
        SAL2_TOTAL
        PROFIT_LOSS
        INHAND_QTY
        CUR_BUY_AMT
        CUR_BUY_RATE_AMT
        CUR_BUY_TOTAL
        PRC_LAST
        STOCKS_CUR_VALUE
        CUR_RATE_AMT
        CUR_PROFITLOSS
    End Enum


    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")

        ' An empty or Nothing connection string falls back to sbModule.curDB.
        If String.IsNullOrEmpty(conString) Then
            _db = New db(sbModule.curDB)
        Else
            _db = New db(conString)
        End If

        ' sBUY_SEQ must be set first because getOneMYARROWS reads its key from that field.
        If Not String.IsNullOrEmpty(RecordSeq) Then
            Me.sBUY_SEQ = RecordSeq
            getOneMYARROWS()
        End If

    End Sub



    ''' <summary>
    ''' No WHERE clause is added, so the whole query result comes back.
    ''' </summary>
    Public Function getAllMYARROWS() As DataTable
        Dim dt As DataTable = Nothing
        Dim sSQL As String = ""

        sSQL &= " SELECT * FROM Q_MYARROWS "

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
            ' A blank or non-numeric sBUY_SEQ throws here, inside the Try, so no query is sent.
            sSQL &= " WHERE BUY_SEQ = " & SqlInteger(Me.sBUY_SEQ)

            dt = _db.FillDataset(sSQL).Tables(0)

            If Not dt Is Nothing Then
                Dim dr As DataRow = Nothing

                ' An empty result makes this indexing throw; the fields keep their previous
                ' values, and the empty table is still returned.
                dr = dt.Rows(0)

                Me.sBUY_SEQ = db.FixDBNull(dr.Item("BUY_SEQ"), "")
                Me.sINV_SEQ = db.FixDBNull(dr.Item("INV_SEQ"), "")
                Me.sINV_ACC_NUM = db.FixDBNull(dr.Item("INV_ACC_NUM"), "")
                Me.sCOMP_CODE = db.FixDBNull(dr.Item("COMP_CODE"), "")
                Me.sCOMP_NAME = db.FixDBNull(dr.Item("COMP_NAME"), "")
                Me.sBUY_DATE = db.FixDBNull(dr.Item("BUY_DATE"), "")
                Me.sBUY_QTY = db.FixDBNull(dr.Item("BUY_QTY"), "")
                Me.sBUY_PRICE = db.FixDBNull(dr.Item("BUY_PRICE"), "")
                Me.sBUY_AMT = db.FixDBNull(dr.Item("BUY_AMT"), "")
                Me.sBUY_RATE_AMT = db.FixDBNull(dr.Item("BUY_RATE_AMT"), "")
                Me.sBUY_TOTAL_AMT = db.FixDBNull(dr.Item("BUY_TOTAL_AMT"), "")
                Me.sSAL2_QTY = db.FixDBNull(dr.Item("SAL2_QTY"), "")
                Me.sSAL2_AVRG = db.FixDBNull(dr.Item("SAL2_AVRG"), "")
                Me.sSAL2_AMT = db.FixDBNull(dr.Item("SAL2_AMT"), "")
                Me.sSAL2_RATE_AMT = db.FixDBNull(dr.Item("SAL2_RATE_AMT"), "")
                Me.sSAL2_TOTAL = db.FixDBNull(dr.Item("SAL2_TOTAL"), "")
                Me.sPROFIT_LOSS = db.FixDBNull(dr.Item("PROFIT_LOSS"), "")
                Me.sINHAND_QTY = db.FixDBNull(dr.Item("INHAND_QTY"), "")
                Me.sCUR_BUY_AMT = db.FixDBNull(dr.Item("CUR_BUY_AMT"), "")
                Me.sCUR_BUY_RATE_AMT = db.FixDBNull(dr.Item("CUR_BUY_RATE_AMT"), "")
                Me.sCUR_BUY_TOTAL = db.FixDBNull(dr.Item("CUR_BUY_TOTAL"), "")
                Me.sPRC_LAST = db.FixDBNull(dr.Item("PRC_LAST"), "")
                Me.sSTOCKS_CUR_VALUE = db.FixDBNull(dr.Item("STOCKS_CUR_VALUE"), "")
                Me.sCUR_RATE_AMT = db.FixDBNull(dr.Item("CUR_RATE_AMT"), "")
                Me.sCUR_PROFITLOSS = db.FixDBNull(dr.Item("CUR_PROFITLOSS"), "")
            End If
        Catch ex As Exception
            ' Parse errors, query errors and a missing row all end up here; errorMsg is never
            ' cleared, so a later success leaves an earlier message in place.
            errorMsg = ex.Message
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Same parsing as elsewhere: " 7 " becomes "7", while empty or non-numeric text throws.
    ''' </summary>
    Private Shared Function SqlInteger(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.CurrentCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns the first table of the given query, or Nothing if it throws; no error text is
    ''' recorded.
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
