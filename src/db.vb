' Wraps OleDb access behind one connection string chosen at construction and opens a new
' connection for each call. Every query method clears the error state first and catches any
' exception. It then leaves the message, source, stack trace and SQL in errorMsg and the DBError
' structure, and getDBErrorStatus reports whether the last call failed. Callers therefore check
' errorMsg or the status flag after each call instead of catching exceptions. The shared helpers
' build quoted SQL literals and turn database NULLs into strings.
Option Explicit On
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Collections
Imports VB = Microsoft.VisualBasic

Public Class db

    Private cnnString As String
    ''' <summary>
    ''' Holds details of the last failure; strDBServer holds the connection string.
    ''' </summary>
    Private myDBError As DBError
    Private myConString As Hashtable = New Hashtable
    ''' <summary>
    ''' True only when the most recent call failed; each method resets it on entry.
    ''' </summary>
    Private bErrorStatus As Boolean = False
    Public errorMsg As String = Nothing

    Public Structure DBError
        Dim strError As String
        Dim strSQL As String
        Dim strDBServer As String
        Dim strDBProvider As String
        Dim strStack As String
    End Structure

    ''' <summary>
    ''' An empty argument falls back to the global curDB.
    ''' </summary>
    Public Sub New(Optional ByVal dbServer As String = "")
        If String.IsNullOrEmpty(dbServer) Then
            cnnString = curDB
        Else
            cnnString = dbServer
        End If
        bErrorStatus = False
        myDBError.strError = ""
        myDBError.strSQL = ""
        myDBError.strDBServer = ""
        myDBError.strDBProvider = ""
        myDBError.strStack = ""
        myDBError.strDBServer = cnnString
        myDBError.strDBProvider = myConString(cnnString)
        errorMsg = Nothing
    End Sub

    ''' <summary>
    ''' Returns the affected row count, or 0 when the text is blank or the statement fails.
    ''' </summary>
    Public Function ExecuteStatement(ByVal strsql As String) As Long
        ' Insert, update, Delete action
        Dim dbcnn As New OleDbConnection
        Dim dbcmd As New OleDbCommand
        Dim iRecords As Long
        bErrorStatus = False
        errorMsg = Nothing
        Try
            ' Blank or whitespace-only text exits before opening and records no error; the Finally
            ' block still runs.
            If Len(Trim(strsql)) = 0 Then Exit Function
            dbcnn.ConnectionString = cnnString
            dbcnn.Open()

            dbcmd = New OleDbCommand(strsql, dbcnn)
            dbcmd.Prepare()
            iRecords = dbcmd.ExecuteNonQuery()
            ExecuteStatement = iRecords
        Catch ex As Exception
            errorMsg = errorMsg & ex.Message & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.Source & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.StackTrace & vbCrLf & vbCrLf
            errorMsg = errorMsg & strsql
            bErrorStatus = True
            myDBError.strError = errorMsg
        Finally
            ' Runs on success and failure alike, so the connection is closed on every path.
            dbcmd.Dispose()
            dbcnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' On failure it returns the DataSet as far as it was filled, often with no tables, so callers
    ''' that index Tables(0) get an exception. Only an empty string returns Nothing.
    ''' </summary>
    Public Function FillDataset(ByVal strsql As String, Optional ByVal sTableName As String = "") As DataSet
        Dim dbcnn As New OleDbConnection
        Dim dbds As New DataSet
        Dim dbda As OleDbDataAdapter
        bErrorStatus = False
        errorMsg = Nothing

        Try
            If strsql Is Nothing Or strsql.Length = 0 Then
                Return Nothing
            End If
            dbcnn.ConnectionString = cnnString
            dbcnn.Open()
            dbda = New OleDbDataAdapter(strsql, dbcnn)
            ' With a name, the first table takes that name; otherwise the adapter names it Table.
            If sTableName <> "" Then
                dbda.Fill(dbds, sTableName)
            Else
                dbda.Fill(dbds)
            End If
        Catch ex As Exception
            errorMsg = errorMsg & ex.Message & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.Source & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.StackTrace & vbCrLf & vbCrLf
            errorMsg = errorMsg & strsql
            bErrorStatus = True
            myDBError.strError = errorMsg
        Finally
            dbcnn.Close()
        End Try

        Return dbds
    End Function

    ''' <summary>
    ''' The connection stays open on success because CommandBehavior.CloseConnection ties it to the
    ''' reader, so the caller must close the reader to release it. On failure the result is Nothing.
    ''' </summary>
    Public Function ExecuteDataReader(ByVal strsql As String) As OleDbDataReader
        'Tool for select with reader object
        ExecuteDataReader = Nothing
        Dim rs As OleDbDataReader
        Dim dbcnn As OleDbConnection = Nothing
        bErrorStatus = False
        errorMsg = Nothing

        Try
            Dim dbcmd As OleDbCommand
            dbcnn = New OleDbConnection(cnnString)
            dbcmd = New OleDbCommand()
            dbcnn.Open()
            dbcmd.Connection = dbcnn
            dbcmd.CommandText = strsql
            rs = dbcmd.ExecuteReader(CommandBehavior.CloseConnection)
            ExecuteDataReader = rs
        Catch ex As Exception
            errorMsg = errorMsg & ex.Message & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.Source & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.StackTrace & vbCrLf & vbCrLf
            errorMsg = errorMsg & strsql
            bErrorStatus = True
            myDBError.strError = errorMsg
            If dbcnn IsNot Nothing Then dbcnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the first column of the first row. A NULL value becomes an empty string, while no
    ''' rows or a failure leaves Nothing.
    ''' </summary>
    Public Function ExecuteDataScalar(ByVal strsql As String) As Object
        'Scalar return only one record, one column
        ExecuteDataScalar = Nothing
        Dim dbcnn As OleDbConnection = Nothing
        bErrorStatus = False
        errorMsg = Nothing

        Try
            Dim dbcmd As OleDbCommand
            dbcnn = New OleDbConnection(cnnString)
            dbcmd = New OleDbCommand()
            dbcnn.Open()
            dbcmd.Connection = dbcnn
            dbcmd.CommandText = strsql
            ExecuteDataScalar = dbcmd.ExecuteScalar()

            ' This IsDBNull is the class's own method below, which compares against DBNull.Value.
            If IsDBNull(ExecuteDataScalar) Then
                ExecuteDataScalar = ""
            End If

            dbcnn.Close()
        Catch ex As Exception
            errorMsg = errorMsg & ex.Message & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.Source & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.StackTrace & vbCrLf & vbCrLf
            errorMsg = errorMsg & strsql
            bErrorStatus = True
            myDBError.strError = errorMsg
            If dbcnn IsNot Nothing Then dbcnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Converts the query's single value to Integer, so a returned 42 gives 42. No row gives 0 with
    ''' no error; a failed query or a DBNull value is caught, and the function returns 0.
    ''' </summary>
    Public Function getSeqKey(ByVal strSQL As String) As Integer
        Dim dbcnn As OleDbConnection
        Dim dbcmd As OleDbCommand
        Dim seqKey As Integer
        dbcnn = New OleDbConnection(cnnString)
        dbcmd = New OleDbCommand()
        bErrorStatus = False
        errorMsg = Nothing
        Try
            dbcmd.Connection = dbcnn
            dbcmd.CommandText = strSQL
            dbcnn.Open()
            seqKey = CType(dbcmd.ExecuteScalar(), Integer)
            getSeqKey = seqKey
        Catch ex As Exception
            errorMsg = errorMsg & ex.Message & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.Source & vbCrLf & vbCrLf
            errorMsg = errorMsg & ex.StackTrace & vbCrLf & vbCrLf
            errorMsg = errorMsg & strSQL
            bErrorStatus = True
            myDBError.strError = errorMsg
        Finally
            dbcmd.Dispose()
            dbcnn.Close()
        End Try
    End Function

    ''' <summary>
    ''' DBError is a structure, so callers receive a copy, and changes to it do not reach this
    ''' object.
    ''' </summary>
    Public ReadOnly Property getDBError() As DBError
        Get
            Return myDBError
        End Get
    End Property

    Public ReadOnly Property getDBErrorStatus() As Boolean
        Get
            Return bErrorStatus
        End Get
    End Property

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a SQL string literal; for example,
    ''' O'Neil becomes O''Neil. An empty string is returned unchanged.
    ''' </summary>
    Public Shared Function ReplaceEscapeChars(ByVal strCheck As String) As String
        If strCheck = "" Then Return strCheck
        strCheck = strCheck.Replace("'", "''")
        strCheck = strCheck.Replace("""", """")
        Return strCheck
    End Function

    ''' <summary>
    ''' Trims and wraps the value as a quoted literal, so "  O'Neil " becomes 'O''Neil', and blank
    ''' input becomes two quotes.
    ''' </summary>
    Public Shared Function PrepareStr(ByVal strVal As String) As String
        If strVal.Trim = "" Then
            Return "''"
        Else
            Return "'" & ReplaceEscapeChars(strVal.Trim) & "'"
        End If
    End Function

    Public Function IsDBNull(ByVal dbvalue As Object) As Boolean
        If dbvalue Is DBNull.Value Then
            IsDBNull = True
        Else
            IsDBNull = False
        End If
    End Function

    ''' <summary>
    ''' Returns the value's text, or newVal when the value is DBNull.Value, and an empty newVal
    ''' gives an empty string. For example, DBNull with "-" gives "-", and the number 5 gives "5".
    ''' </summary>
    Public Shared Function FixDBNull(ByVal dbvalue As Object, Optional ByVal newVal As String = "") As String
        If dbvalue Is DBNull.Value Then
            If newVal.Length > 0 Then
                FixDBNull = newVal
            Else
                FixDBNull = ""
            End If
        Else
            FixDBNull = dbvalue.ToString
        End If
    End Function

End Class
