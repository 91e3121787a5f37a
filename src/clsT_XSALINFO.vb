' Holds one T_XSALINFO row as public string fields and moves it between those fields and the
' database. Insert and update send the fields as positional OleDb parameters through runStatement.
' The constructor and getOneXSALINFO read a row by SAL_SEQ through fillTable and copy its columns
' back into the fields. Listing all rows and running free SQL go through the shared db helper
' instead, which keeps its own error text. Callers set the fields, call a write method, and read
' errorMsg when it returns False.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.OleDb
Public Class clsT_XSALINFO
    ''' <summary>
    ''' Every column value is kept as text; FixDBNull turns NULL columns into empty strings when a
    ''' row is loaded.
    ''' </summary>
    Public sSAL_SEQ As String = ""
    Public sSAL_BUY_SEQ As String = ""
    Public sSAL_DATE As String = ""
    Public sSAL_QTY As String = ""
    Public sSAL_PRICE As String = ""
    Public sSAL_RATE As String = ""
    Public sSAL_RATE_NETBANK As String = ""
    ''' <summary>
    ''' _db and _conString get the same connection string: _db serves getAllXSALINFO and executeSQL,
    ''' and _conString serves the parameterized methods.
    ''' </summary>
    Private _db As db
    Private _conString As String
    ''' <summary>
    ''' Holds the last failure's text from writes and lookups; runStatement clears it at the start
    ''' of each write.
    ''' </summary>
    Public errorMsg As String = ""

    ''' <summary>
    ''' Ordinal positions of the table's columns in the same order as the fields, from SAL_SEQ at 0
    ''' to SAL_RATE_NETBANK at 6.
    ''' </summary>
    Public Enum CNames
        SAL_SEQ = 0
        SAL_BUY_SEQ
        SAL_DATE
        SAL_QTY
        SAL_PRICE
        SAL_RATE
        SAL_RATE_NETBANK
    End Enum

    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        ' An empty string or Nothing falls back to the global curDB.
        If String.IsNullOrEmpty(conString) Then
            _db = New db(curDB)
            _conString = curDB
        Else
            _db = New db(conString)
            _conString = conString
        End If
        ' The key is stored first because getOneXSALINFO looks up by the sSAL_SEQ field, not by
        ' its argument, and then overwrites every field from the row it finds.
        If Not String.IsNullOrEmpty(RecordSeq) Then
            sSAL_SEQ = RecordSeq
            Call getOneXSALINFO("")
        End If
    End Sub

    Public Function InsertXSALINFO() As Boolean
        InsertXSALINFO = True
        Dim strsql As String = ""
        ' SAL_SEQ is not in the column list, so no value for it is supplied here.
        strsql = strsql & " INSERT INTO T_XSALINFO ( "
        strsql = strsql & " SAL_BUY_SEQ, "
        strsql = strsql & " SAL_DATE, "
        strsql = strsql & " SAL_QTY, "
        strsql = strsql & " SAL_PRICE, "
        strsql = strsql & " SAL_RATE, "
        strsql = strsql & " SAL_RATE_NETBANK "
        strsql = strsql & " ) VALUES ( "
        strsql = strsql & "?, "
        strsql = strsql & "?, "
        strsql = strsql & "?, "
        strsql = strsql & "?, "
        strsql = strsql & "?, "
        strsql = strsql & "? "
        strsql = strsql & " ) "

        Try
            Dim iResult As Integer = 0
            ' The six values must stay in the same order as the columns above, because OleDb binds
            ' ? placeholders by position, not by name. Zero affected rows, which runStatement also
            ' returns on failure, makes the result False.
            iResult = runStatement(strsql, errorMsg, sSAL_BUY_SEQ, sSAL_DATE, sSAL_QTY, sSAL_PRICE, sSAL_RATE, sSAL_RATE_NETBANK.Trim)
            If iResult = 0 Then InsertXSALINFO = False
        Catch ex As Exception
            InsertXSALINFO = False
        End Try
    End Function

    ''' <summary>
    ''' Opens a fresh connection per call, binds each value to the next ? in order and returns the
    ''' affected row count. On any exception it fills message with the error, source, stack trace
    ''' and SQL and returns 0, so only message tells a failure apart from a statement that matched
    ''' nothing.
    ''' </summary>
    Private Function runStatement(ByVal strsql As String, ByRef message As String, ByVal ParamArray values() As Object) As Integer
        message = Nothing
        Try
            Using dbcnn As New OleDbConnection(_conString)
                Using dbcmd As New OleDbCommand(strsql, dbcnn)
                    For Each v As Object In values
                        dbcmd.Parameters.AddWithValue("?", v)
                    Next
                    dbcnn.Open()
                    Return dbcmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            message = ex.Message & vbCrLf & vbCrLf & ex.Source & vbCrLf & vbCrLf & ex.StackTrace & vbCrLf & vbCrLf & strsql
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Runs a parameterized query on its own connection and returns the first result table; on
    ''' failure only ex.Message is recorded in errorMsg.
    ''' </summary>
    Private Function fillTable(ByVal strsql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dbds As New DataSet
        Try
            Using dbcnn As New OleDbConnection(_conString)
                Using dbcmd As New OleDbCommand(strsql, dbcnn)
                    For Each v As Object In values
                        dbcmd.Parameters.AddWithValue("?", v)
                    Next
                    dbcnn.Open()
                    Using dbda As New OleDbDataAdapter(dbcmd)
                        dbda.Fill(dbds)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            errorMsg = ex.Message
        End Try
        Return dbds.Tables(0)
    End Function

    Public Function updateXSALINFO() As Boolean
        updateXSALINFO = True
        Dim strsql As String = ""
        strsql = strsql & " UPDATE T_XSALINFO SET "
        strsql = strsql & " SAL_BUY_SEQ = ?, "
        strsql = strsql & " SAL_DATE = ?, "
        strsql = strsql & " SAL_QTY = ?, "
        strsql = strsql & " SAL_PRICE = ?, "
        strsql = strsql & " SAL_RATE = ?, "
        strsql = strsql & " SAL_RATE_NETBANK = ? "
        ' SAL_SEQ is bound last so that it matches the WHERE placeholder after the six SET values.
        strsql = strsql & " WHERE SAL_SEQ = ?"

        Try
            Dim iResult As Integer = 0
            iResult = runStatement(strsql, errorMsg, sSAL_BUY_SEQ, sSAL_DATE, sSAL_QTY, sSAL_PRICE, sSAL_RATE, sSAL_RATE_NETBANK.Trim, sSAL_SEQ)
            ' A key with no matching row updates nothing and also gives False.
            If iResult = 0 Then updateXSALINFO = False
        Catch ex As Exception
            updateXSALINFO = False
        End Try
    End Function

    Public Function getAllXSALINFO() As DataTable
        getAllXSALINFO = Nothing
        Dim strsql As String = ""
        strsql = strsql & " SELECT * FROM T_XSALINFO "
        Try
            ' On failure the result stays Nothing, and the details are in _db.errorMsg, not in
            ' this class's errorMsg.
            getAllXSALINFO = _db.FillDataset(strsql, "").Tables(0)
        Catch ex As Exception
        End Try
    End Function

    Public Function getOneXSALINFO(Optional SeqID As String = "") As DataTable
        getOneXSALINFO = Nothing
        Dim strsql As String = ""
        strsql = strsql & " SELECT * FROM T_XSALINFO "
        strsql = strsql & " WHERE SAL_SEQ = ?"
        Try
            getOneXSALINFO = fillTable(strsql, sSAL_SEQ)
            If getOneXSALINFO IsNot Nothing Then
                Dim dr As DataRow = Nothing
                ' If no row has this key, Rows(0) throws and the catch records the message, so the
                ' fields keep their earlier values.
                dr = getOneXSALINFO.Rows(0)
                sSAL_SEQ = db.FixDBNull(dr("SAL_SEQ"), "")
                sSAL_BUY_SEQ = db.FixDBNull(dr("SAL_BUY_SEQ"), "")
                sSAL_DATE = db.FixDBNull(dr("SAL_DATE"), "")
                sSAL_QTY = db.FixDBNull(dr("SAL_QTY"), "")
                sSAL_PRICE = db.FixDBNull(dr("SAL_PRICE"), "")
                sSAL_RATE = db.FixDBNull(dr("SAL_RATE"), "")
                sSAL_RATE_NETBANK = db.FixDBNull(dr("SAL_RATE_NETBANK"), "")
            End If
        Catch ex As Exception
            ' An error already set by fillTable is kept rather than replaced by this later
            ' exception.
            If String.IsNullOrEmpty(errorMsg) Then errorMsg = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Runs the given SQL text unchanged and returns the first table, or Nothing on failure, with the
    ''' database's error text in errorMsg.
    ''' </summary>
    Public Function executeSQL(ByVal sSQL As String) As DataTable
        executeSQL = Nothing
        Try
            executeSQL = _db.FillDataset(sSQL, "").Tables(0)
        Catch ex As Exception
            ' When the query fails, FillDataset catches the error and returns a DataSet without
            ' tables, so the exception caught here comes from Tables(0); the useful text is the
            ' one db recorded.
            errorMsg = _db.errorMsg
        End Try
    End Function
End Class
