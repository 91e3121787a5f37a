' Maps one T_CATEGORY row to public string fields and saves them with SQL text built by
' concatenation. The constructor picks the connection and, when given a key, loads that row into
' the fields. InsertCATEGORY and updateCATEGORY check the numeric and date fields, then write
' every field. They return False when a check fails or the statement throws. The CNames members
' double as the column names used when a row is read back.
Option Explicit On 
Option Strict On
Imports System.Data.OleDb

Public Class clsT_CATEGORY
    ''' <summary>
    ''' Each member's name must match a column. getOneCATEGORY reads items with ToString on these
    ''' members.
    ''' </summary>
    Enum CNames
        CAT_CD
        CAT_DESC
        CAT_TYPE
        CAT_STATUS
        CAT_PARENT
        CAT_BUDGET
        CAT_MAIN
        CAT_FREQUENCY
        CAT_COMMENT
        CAT_EDIT_CD
        CAT_EDIT_DT
    End Enum
    ''' <summary>
    ''' All columns are kept as strings. sCAT_PARENT, sCAT_BUDGET, sCAT_EDIT_CD and sCAT_EDIT_DT
    ''' must parse before any write is attempted.
    ''' </summary>
    Public sCAT_CD As String = ""
    Public sCAT_DESC As String = ""
    Public sCAT_TYPE As String = ""
    Public sCAT_STATUS As String = ""
    Public sCAT_PARENT As String = ""
    Public sCAT_BUDGET As String = ""
    Public sCAT_MAIN As String = ""
    Public sCAT_FREQUENCY As String = ""
    Public sCAT_COMMENT As String = ""
    Public sCAT_EDIT_CD As String = ""
    Public sCAT_EDIT_DT As String = ""

    Dim _db As db
    ''' <summary>
    ''' An empty connection string falls back to sbModule.curDB. A non-empty RecordSeq becomes
    ''' sCAT_CD and that row loads into the fields before the constructor returns.
    ''' </summary>
    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        If (String.IsNullOrEmpty(conString)) Then
            _db = New db(sbModule.curDB)
        Else
            _db = New db(conString)
        End If
        If (Not String.IsNullOrEmpty(RecordSeq)) Then
            sCAT_CD = RecordSeq
            getOneCATEGORY()
        End If
    End Sub

    ''' <summary>
    ''' CAT_CD is not in the column list, so an insert never writes sCAT_CD.
    ''' </summary>
    Public Function InsertCATEGORY() As Boolean
        Dim sSQL As String = ""
        Dim bResult As Boolean = True

        ' These four go into the SQL unquoted or as a # date literal, so they are checked before
        ' any text is built. An empty value in any of them refuses the insert.
        If (Not IsSqlNumber(sCAT_PARENT) OrElse Not IsSqlNumber(sCAT_BUDGET) OrElse Not IsSqlNumber(sCAT_EDIT_CD) OrElse Not IsSqlDate(sCAT_EDIT_DT)) Then Return False

        sSQL &= " INSERT INTO T_CATEGORY ( "
        sSQL &= " CAT_DESC, "
        sSQL &= " CAT_TYPE, "
        sSQL &= " CAT_STATUS, "
        sSQL &= " CAT_PARENT, "
        sSQL &= " CAT_BUDGET, "
        sSQL &= " CAT_MAIN, "
        sSQL &= " CAT_FREQUENCY, "
        sSQL &= " CAT_COMMENT, "
        sSQL &= " CAT_EDIT_CD, "
        sSQL &= " CAT_EDIT_DT "
        sSQL &= " ) VALUES ( "
        sSQL &= ncUtils.PrepareStr(sCAT_DESC) & ", "
        sSQL &= ncUtils.PrepareStr(sCAT_TYPE) & ", "
        sSQL &= ncUtils.PrepareStr(sCAT_STATUS) & ", "
        ' Numeric fields are appended as typed. IsSqlNumber accepts exponent form, so "1e3"
        ' reaches the SQL unchanged.
        sSQL &= sCAT_PARENT & ", "
        sSQL &= sCAT_BUDGET & ", "
        sSQL &= ncUtils.PrepareStr(sCAT_MAIN) & ", "
        sSQL &= ncUtils.PrepareStr(sCAT_FREQUENCY) & ", "
        sSQL &= ncUtils.PrepareStr(sCAT_COMMENT) & ", "
        sSQL &= sCAT_EDIT_CD & ", "
        ' CDate here only sees text that Date.TryParse already accepted in IsSqlDate.
        sSQL &= "#" & getGregDate(CDate(sCAT_EDIT_DT)) & "# "
        sSQL &= " ) "

        Try
            Dim ires As Integer = 0
            ires = CInt(_db.ExecuteStatement(sSQL))
        Catch ex As Exception
            bResult = False
        End Try

        Return bResult
    End Function

    ''' <summary>
    ''' Runs the same checks as InsertCATEGORY, plus a numeric sCAT_CD, which forms the WHERE
    ''' clause. True means the statement did not throw, even if no row matched.
    ''' </summary>
    Public Function updateCATEGORY() As Boolean
        Dim sSQL As String = ""
        Dim bResult As Boolean = True

        If (Not IsSqlNumber(sCAT_CD) OrElse Not IsSqlNumber(sCAT_PARENT) OrElse Not IsSqlNumber(sCAT_BUDGET) OrElse Not IsSqlNumber(sCAT_EDIT_CD) OrElse Not IsSqlDate(sCAT_EDIT_DT)) Then Return False

        sSQL &= " UPDATE T_CATEGORY SET "
        sSQL &= " CAT_DESC = " & ncUtils.PrepareStr(sCAT_DESC) & ", "
        sSQL &= " CAT_TYPE = " & ncUtils.PrepareStr(sCAT_TYPE) & ", "
        sSQL &= " CAT_STATUS = " & ncUtils.PrepareStr(sCAT_STATUS) & ", "
        sSQL &= " CAT_PARENT = " & sCAT_PARENT & ", "
        sSQL &= " CAT_BUDGET = " & sCAT_BUDGET & ", "
        sSQL &= " CAT_MAIN = " & ncUtils.PrepareStr(sCAT_MAIN) & ", "
        sSQL &= " CAT_FREQUENCY = " & ncUtils.PrepareStr(sCAT_FREQUENCY) & ", "
        sSQL &= " CAT_COMMENT = " & ncUtils.PrepareStr(sCAT_COMMENT) & ", "
        sSQL &= " CAT_EDIT_CD = " & sCAT_EDIT_CD & ", "
        sSQL &= " CAT_EDIT_DT = #" & getGregDate(CDate(sCAT_EDIT_DT)) & "# "
        sSQL &= " WHERE CAT_CD = " & sCAT_CD

        Try
            Dim ires As Integer = 0
            ires = CInt(_db.ExecuteStatement(sSQL))
        Catch ex As Exception
            bResult = False
        End Try

        Return bResult
    End Function

    Public Function getAllCATEGORY() As DataTable
        Dim dtData As DataTable = Nothing
        Dim sSQL As String = ""

        sSQL &= " SELECT * FROM T_CATEGORY "
        Try
            dtData = _db.FillDataset(sSQL).Tables(0)

        Catch ex As Exception
        End Try
        Return dtData
    End Function

    ''' <summary>
    ''' Loads the row whose CAT_CD equals sCAT_CD. With no match, Rows(0) throws inside the Try, so
    ''' the empty table is returned and the fields stay unchanged.
    ''' </summary>
    Public Function getOneCATEGORY() As DataTable
        Dim dtData As DataTable = Nothing
        Dim sSQL As String = ""

        If (Not IsSqlNumber(sCAT_CD)) Then Return dtData

        sSQL &= " SELECT * FROM T_CATEGORY "
        sSQL &= " WHERE CAT_CD = " & sCAT_CD
        Try
            dtData = _db.FillDataset(sSQL).Tables(0)
            If (dtData IsNot Nothing) Then
                Dim dr As DataRow = Nothing
                dr = dtData.Rows(0)

                sCAT_CD = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_CD.ToString))
                sCAT_DESC = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_DESC.ToString))
                sCAT_TYPE = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_TYPE.ToString))
                sCAT_STATUS = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_STATUS.ToString))
                sCAT_PARENT = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_PARENT.ToString))
                sCAT_BUDGET = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_BUDGET.ToString))
                sCAT_MAIN = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_MAIN.ToString))
                sCAT_FREQUENCY = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_FREQUENCY.ToString))
                sCAT_COMMENT = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_COMMENT.ToString))
                sCAT_EDIT_CD = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_EDIT_CD.ToString))
                sCAT_EDIT_DT = db.FixDBNull(dr.Item(clsT_CATEGORY.CNames.CAT_EDIT_DT.ToString))

            End If

        Catch ex As Exception
        End Try
        Return dtData
    End Function

    ''' <summary>
    ''' Uses the invariant culture, so a comma decimal separator such as "12,5" fails.
    ''' </summary>
    Private Shared Function IsSqlNumber(ByVal sValue As String) As Boolean
        Dim dValue As Decimal
        Return Decimal.TryParse(sValue, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dValue)
    End Function

    ''' <summary>
    ''' Parses with the current culture, as does the CDate used when the date is written.
    ''' </summary>
    Private Shared Function IsSqlDate(ByVal sValue As String) As Boolean
        Dim dtValue As Date
        Return Date.TryParse(sValue, dtValue)
    End Function

    ''' <summary>
    ''' Returns the first result table, or Nothing when the query throws. The lookups in clsCategory
    ''' depend on this.
    ''' </summary>
    Public Function executeSQL(ByVal sSQL As String) As DataTable
        Dim dtData As DataTable = Nothing
        Try
            dtData = _db.FillDataset(sSQL).Tables(0)

        Catch ex As Exception
        End Try
        Return dtData
    End Function

End Class
