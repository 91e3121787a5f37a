' Maps one T_APPCONFIG row to public string fields and writes them back with SQL text built by
' concatenation. The constructor picks the connection and, when given a key, loads that row.
' Callers set the fields, then call InsertAPPCONFIG or updateAPPCONFIG. Both check the numeric and
' date fields first and return False when a check fails. getOneAPPCONFIG copies a fetched row into
' the fields, using the CNames members as the column names.
Option Explicit On 
Option Strict On
Imports System.Data.OleDb

Public Class clsT_APPCONFIG
    ''' <summary>
    ''' Each member's name is a column name. getOneAPPCONFIG indexes rows with ToString on these
    ''' members, so renaming a member breaks that lookup.
    ''' </summary>
    Enum CNames
        APP_ID
        APP_NAME
        APP_RELEASE_DT
        APP_RELEASE_VERSION
        APP_HIJRI_ADJUST
        APP_CUR_YEAR
        APP_HDSN
        APP_APPSN
        APP_PRODNAME
        APP_OWNERNAME
    End Enum
    ''' <summary>
    ''' Every column is held as text. Numbers and dates are checked only when a statement is built.
    ''' </summary>
    Public sAPP_ID As String = ""
    Public sAPP_NAME As String = ""
    Public sAPP_RELEASE_DT As String = ""
    Public sAPP_RELEASE_VERSION As String = ""
    Public sAPP_HIJRI_ADJUST As String = ""
    Public sAPP_CUR_YEAR As String = ""
    Public sAPP_HDSN As String = ""
    Public sAPP_APPSN As String = ""
    Public sAPP_PRODNAME As String = ""
    Public sAPP_OWNERNAME As String = ""

    Dim _db As db
    ''' <summary>
    ''' Only InsertAPPCONFIG sets this, copying _db.errorMsg after the statement runs.
    ''' </summary>
    Public errorMsg As String = ""

    ''' <summary>
    ''' An empty connection string falls back to sbModule.curDB. A non-empty RecordSeq becomes
    ''' sAPP_ID and its row loads at once, so the fields are filled before the constructor returns.
    ''' </summary>
    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        If (String.IsNullOrEmpty(conString)) Then
            _db = New db(sbModule.curDB)
        Else
            _db = New db(conString)
        End If
        If (Not String.IsNullOrEmpty(RecordSeq)) Then
            sAPP_ID = RecordSeq
            getOneAPPCONFIG()
        End If
    End Sub

    ''' <summary>
    ''' APP_ID is left out of the column list, so sAPP_ID plays no part in the insert. The result is
    ''' False only when a check fails or the statement throws.
    ''' </summary>
    Public Function InsertAPPCONFIG() As Boolean
        Dim sSQL As String = ""
        Dim bResult As Boolean = True

        ' These two values go into the SQL without quotes, so they are checked before any text is
        ' built. An empty sAPP_HIJRI_ADJUST fails IsSqlNumber, so the insert is refused.
        If (Not IsSqlDate(sAPP_RELEASE_DT) OrElse Not IsSqlNumber(sAPP_HIJRI_ADJUST)) Then Return False

        sSQL &= " INSERT INTO T_APPCONFIG ( "
        sSQL &= " APP_NAME, "
        sSQL &= " APP_RELEASE_DT, "
        sSQL &= " APP_RELEASE_VERSION, "
        sSQL &= " APP_HIJRI_ADJUST, "
        sSQL &= " APP_CUR_YEAR, "
        sSQL &= " APP_HDSN, "
        sSQL &= " APP_APPSN, "
        sSQL &= " APP_PRODNAME, "
        sSQL &= " APP_OWNERNAME "
        sSQL &= " ) VALUES ( "
        sSQL &= db.PrepareStr(sAPP_NAME) & ", "
        ' Date literals go between # marks, month first. IsSqlDate parses with the current culture,
        ' and the date is written again in the form the database reads.
        sSQL &= "#" & getGregDate(CDate(sAPP_RELEASE_DT)) & "#, "
        sSQL &= db.PrepareStr(sAPP_RELEASE_VERSION) & ", "
        sSQL &= sAPP_HIJRI_ADJUST & ", "
        sSQL &= db.PrepareStr(sAPP_CUR_YEAR) & ", "
        sSQL &= db.PrepareStr(sAPP_HDSN) & ", "
        sSQL &= db.PrepareStr(sAPP_APPSN) & ", "
        sSQL &= db.PrepareStr(sAPP_PRODNAME) & ", "
        sSQL &= db.PrepareStr(sAPP_OWNERNAME) & " "
        sSQL &= " ) "

        Try
            Dim ires As Integer = 0
            ires = CInt(_db.ExecuteStatement(sSQL))
            errorMsg = _db.errorMsg
        Catch ex As Exception
            bResult = False
        End Try

        Return bResult
    End Function

    ''' <summary>
    ''' sAPP_ID must be numeric because it forms the WHERE clause. The method returns True whenever
    ''' the statement does not throw, even if no row matched.
    ''' </summary>
    Public Function updateAPPCONFIG() As Boolean
        Dim sSQL As String = ""
        Dim bResult As Boolean = True

        If (Not IsSqlNumber(sAPP_ID) OrElse Not IsSqlDate(sAPP_RELEASE_DT) OrElse Not IsSqlNumber(sAPP_HIJRI_ADJUST)) Then Return False

        sSQL &= " UPDATE T_APPCONFIG SET "
        sSQL &= " APP_NAME = " & db.PrepareStr(sAPP_NAME) & ", "
        sSQL &= " APP_RELEASE_DT = #" & getGregDate(CDate(sAPP_RELEASE_DT)) & "#, "
        sSQL &= " APP_RELEASE_VERSION = " & db.PrepareStr(sAPP_RELEASE_VERSION) & ", "
        sSQL &= " APP_HIJRI_ADJUST = " & sAPP_HIJRI_ADJUST & ", "
        sSQL &= " APP_CUR_YEAR = " & db.PrepareStr(sAPP_CUR_YEAR) & ", "
        sSQL &= " APP_HDSN = " & db.PrepareStr(sAPP_HDSN) & ", "
        sSQL &= " APP_APPSN = " & db.PrepareStr(sAPP_APPSN) & ", "
        sSQL &= " APP_PRODNAME = " & db.PrepareStr(sAPP_PRODNAME) & ", "
        sSQL &= " APP_OWNERNAME = " & db.PrepareStr(sAPP_OWNERNAME) & " "
        sSQL &= " WHERE APP_ID = " & sAPP_ID

        Try
            Dim ires As Integer = 0
            ires = CInt(_db.ExecuteStatement(sSQL))
        Catch ex As Exception
            bResult = False
        End Try

        Return bResult
    End Function

    Public Function getAllAPPCONFIG() As DataTable
        Dim dtData As DataTable = Nothing
        Dim sSQL As String = ""

        sSQL &= " SELECT * FROM T_APPCONFIG "
        Try
            dtData = _db.FillDataset(sSQL).Tables(0)

        Catch ex As Exception
        End Try
        Return dtData
    End Function

    ''' <summary>
    ''' Loads the row whose APP_ID equals sAPP_ID. If none matches, Rows(0) throws and the catch
    ''' absorbs it, so the empty table comes back and the fields stay unchanged.
    ''' </summary>
    Public Function getOneAPPCONFIG(Optional ByVal SeqID As String = "") As DataTable
        Dim dtData As DataTable = Nothing
        Dim sSQL As String = ""

        If (Not IsSqlNumber(sAPP_ID)) Then Return dtData

        sSQL &= " SELECT * FROM T_APPCONFIG "
        sSQL &= " WHERE APP_ID = " & sAPP_ID
        Try
            dtData = _db.FillDataset(sSQL).Tables(0)
            If (dtData IsNot Nothing) Then
                Dim dr As DataRow = Nothing
                dr = dtData.Rows(0)

                sAPP_ID = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_ID.ToString))
                sAPP_NAME = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_NAME.ToString))
                sAPP_RELEASE_DT = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_RELEASE_DT.ToString))
                sAPP_RELEASE_VERSION = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_RELEASE_VERSION.ToString))
                sAPP_HIJRI_ADJUST = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_HIJRI_ADJUST.ToString))
                sAPP_CUR_YEAR = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_CUR_YEAR.ToString))
                sAPP_HDSN = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_HDSN.ToString))
                sAPP_APPSN = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_APPSN.ToString))
                sAPP_PRODNAME = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_PRODNAME.ToString))
                sAPP_OWNERNAME = db.FixDBNull(dr.Item(clsT_APPCONFIG.CNames.APP_OWNERNAME.ToString))

            End If

        Catch ex As Exception
        End Try
        Return dtData
    End Function

    ''' <summary>
    ''' Parses with the invariant culture and NumberStyles.Float. "12.5", " -3 " and "1e3" pass;
    ''' "12,5" and an empty string fail.
    ''' </summary>
    Private Shared Function IsSqlNumber(ByVal sValue As String) As Boolean
        Dim dValue As Decimal
        Return Decimal.TryParse(sValue, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dValue)
    End Function

    ''' <summary>
    ''' Parses with the current culture, so the accepted date formats follow the machine's regional
    ''' settings.
    ''' </summary>
    Private Shared Function IsSqlDate(ByVal sValue As String) As Boolean
        Dim dtValue As Date
        Return Date.TryParse(sValue, dtValue)
    End Function

    ''' <summary>
    ''' Returns the first table of the result, or Nothing if the query throws. clsCategory runs its
    ''' lookups through this.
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
