' Reads and writes rows of the T_SETTINGS table through a db helper chosen in the constructor,
' keeping one row's values as strings in the public fields. The constructor loads the row named by
' RecordSeq through getOneSETTINGS; updateSETTINGS writes the fields back to the row with that
' Settings_id, and InsertSETTINGS adds them as a new row. Integer fields pass through SqlInteger
' and date fields through SqlDate while the SQL is built, so they must hold text that parses in
' the current culture.
Imports System.Data.OleDb

Public Class clsT_SETTINGS
    Public sSettings_id As String = ""
    Public sLicensedTo As String = ""
    Public sLicenseKey As String = ""
    Public sFDU As String = ""
    Public sLDU As String = ""
    Public sUCNT As String = ""
    Public sAPP_HIJRI_ADJUST As String = ""
    Public sAPP_USERNAME As String = ""
    Public sAPP_PRODNAME As String = ""

    Private _db As db

    Public errorMsg As String = ""


    ''' <summary>
    ''' Numbers the nine column names from 0 in field order, Settings_id = 0 to APP_PRODNAME = 8.
    ''' </summary>
    Public Enum CNames
        Settings_id = 0
        LicensedTo
        LicenseKey
        FDU
        LDU
        UCNT
        APP_HIJRI_ADJUST
        APP_USERNAME
        APP_PRODNAME
    End Enum


    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")

        If String.IsNullOrEmpty(conString) Then
            _db = New db(sbModule.curDB)
        Else
            _db = New db(conString)
        End If

        If Not String.IsNullOrEmpty(RecordSeq) Then
            Me.sSettings_id = RecordSeq
            getOneSETTINGS()
        End If

    End Sub

    ''' <summary>
    ''' Settings_id is not in the column list, so sSettings_id is never sent. Every date and integer
    ''' field must be filled first: the empty defaults make SqlDate or SqlInteger throw, which
    ''' returns False before anything is executed.
    ''' </summary>
    Public Function InsertSETTINGS() As Boolean
        Dim sSQL As String = ""
        Dim bReturn As Boolean = True

        Try
            sSQL &= " INSERT INTO T_SETTINGS ( "
            sSQL &= " LicensedTo, "
            sSQL &= " LicenseKey, "
            sSQL &= " FDU, "
            sSQL &= " LDU, "
            sSQL &= " UCNT, "
            sSQL &= " APP_HIJRI_ADJUST, "
            sSQL &= " APP_USERNAME, "
            sSQL &= " APP_PRODNAME "
            sSQL &= " ) VALUES ( "
            sSQL &= db.PrepareStr(Me.sLicensedTo) & ", "
            sSQL &= db.PrepareStr(Me.sLicenseKey) & ", "
            sSQL &= SqlDate(Me.sFDU) & ", "
            sSQL &= SqlDate(Me.sLDU) & ", "
            sSQL &= SqlInteger(Me.sUCNT) & ", "
            sSQL &= SqlInteger(Me.sAPP_HIJRI_ADJUST) & ", "
            sSQL &= db.PrepareStr(Me.sAPP_USERNAME) & ", "
            sSQL &= db.PrepareStr(Me.sAPP_PRODNAME) & " "
            sSQL &= " ) "

            Dim iResult As Integer = 0

            ' True means only that no exception was raised; whatever message the db helper
            ' recorded is copied into errorMsg for the caller to check.
            iResult = _db.ExecuteStatement(sSQL)
            errorMsg = _db.errorMsg
        Catch ex As Exception
            bReturn = False
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Writes all eight non-key fields to the row whose Settings_id matches sSettings_id. The whole
    ''' statement is built before execution, so any parse failure returns False with nothing sent,
    ''' and errorMsg is left untouched.
    ''' </summary>
    Public Function updateSETTINGS() As Boolean
        Dim sSQL As String = ""
        Dim bReturn As Boolean = True

        Try
            sSQL &= " UPDATE T_SETTINGS SET "
            sSQL &= " LicensedTo = " & db.PrepareStr(Me.sLicensedTo) & ", "
            sSQL &= " LicenseKey = " & db.PrepareStr(Me.sLicenseKey) & ", "
            sSQL &= " FDU = " & SqlDate(Me.sFDU) & ", "
            sSQL &= " LDU = " & SqlDate(Me.sLDU) & ", "
            sSQL &= " UCNT = " & SqlInteger(Me.sUCNT) & ", "
            sSQL &= " APP_HIJRI_ADJUST = " & SqlInteger(Me.sAPP_HIJRI_ADJUST) & ", "
            sSQL &= " APP_USERNAME = " & db.PrepareStr(Me.sAPP_USERNAME) & ", "
            sSQL &= " APP_PRODNAME = " & db.PrepareStr(Me.sAPP_PRODNAME) & " "
            ' An empty or non-numeric sSettings_id throws here and turns the result to False.
            sSQL &= " WHERE Settings_id = " & SqlInteger(Me.sSettings_id)

            Dim iResult As Integer = 0

            iResult = _db.ExecuteStatement(sSQL)
        Catch ex As Exception
            bReturn = False
        End Try

        Return bReturn
    End Function


    Public Function getAllSETTINGS() As DataTable
        Dim dt As DataTable = Nothing
        Dim sSQL As String = ""

        sSQL &= " SELECT * FROM T_SETTINGS "

        Try
            dt = _db.FillDataset(sSQL).Tables(0)
        Catch ex As Exception

        End Try

        Return dt
    End Function

    Public Function getOneSETTINGS(Optional ByVal SeqID As String = "") As DataTable
        Dim dt As DataTable = Nothing
        Dim sSQL As String = ""

        sSQL &= " SELECT * FROM T_SETTINGS "

        Try
            ' A blank or non-numeric sSettings_id throws inside the Try, so no query runs and
            ' Nothing is returned.
            sSQL &= " WHERE Settings_id = " & SqlInteger(Me.sSettings_id)

            dt = _db.FillDataset(sSQL).Tables(0)

            If Not dt Is Nothing Then
                Dim dr As DataRow = Nothing

                ' An empty result throws on this index; the catch leaves the fields as they were
                ' and returns the empty table.
                dr = dt.Rows(0)

                Me.sSettings_id = db.FixDBNull(dr.Item("Settings_id"), "")
                Me.sLicensedTo = db.FixDBNull(dr.Item("LicensedTo"), "")
                Me.sLicenseKey = db.FixDBNull(dr.Item("LicenseKey"), "")
                Me.sFDU = db.FixDBNull(dr.Item("FDU"), "")
                Me.sLDU = db.FixDBNull(dr.Item("LDU"), "")
                Me.sUCNT = db.FixDBNull(dr.Item("UCNT"), "")
                Me.sAPP_HIJRI_ADJUST = db.FixDBNull(dr.Item("APP_HIJRI_ADJUST"), "")
                Me.sAPP_USERNAME = db.FixDBNull(dr.Item("APP_USERNAME"), "")
                Me.sAPP_PRODNAME = db.FixDBNull(dr.Item("APP_PRODNAME"), "")
            End If
        Catch ex As Exception

        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Accepts surrounding spaces and a sign, writing the number back in invariant form; empty or
    ''' non-numeric text throws.
    ''' </summary>
    Private Shared Function SqlInteger(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.CurrentCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Parses in the current culture and re-emits month-first with a 24-hour time to the second,
    ''' wrapped in # delimiters. For example, day 25 of month 12 entered day-first comes out as
    ''' 12/25 followed by the year and time. Unparseable text throws FormatException.
    ''' </summary>
    Private Shared Function SqlDate(ByVal value As String) As String
        Return "#" & Date.Parse(value, System.Globalization.CultureInfo.CurrentCulture).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"
    End Function

    ''' <summary>
    ''' Returns the first table of the given query, or Nothing if it throws.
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
