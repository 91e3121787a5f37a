' Adds category lookups on top of the T_CATEGORY record class: children of a parent, an income
' check, and the highest id. Each lookup runs through the inherited executeSQL, which returns
' Nothing when the query throws.
Option Explicit On 
Imports System.Data.OleDb

Public Class clsCategory
    Inherits clsT_CATEGORY
    Dim dtTemp As DataTable = Nothing

    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        MyBase.New(conString, RecordSeq)
    End Sub


    ''' <summary>
    ''' A Short of Nothing is 0, so omitting the argument or passing 0 both list top-level
    ''' categories. Any other value lists that parent's children, ordered by CAT_CD.
    ''' </summary>
    Public Function getMainCategory(Optional ByVal strCatParent As Short = Nothing) As DataTable
        Dim sqlStr As String = " SELECT * FROM T_CATEGORY WHERE CAT_PARENT = 0 ORDER BY CAT_CD "
        Dim dtCategory As New DataTable
        If strCatParent = Nothing Then
            sqlStr = " SELECT * FROM T_CATEGORY WHERE CAT_PARENT = 0 ORDER BY CAT_CD "
        Else
            sqlStr = " SELECT * FROM T_CATEGORY WHERE CAT_PARENT = " & strCatParent & " ORDER BY CAT_CD "
        End If
        dtCategory = Me.executeSQL(sqlStr)
        Return dtCategory
    End Function

    ''' <summary>
    ''' Returns True only for a numeric id whose row has CAT_TYPE "1". An empty or non-numeric id,
    ''' or a missing row, gives False.
    ''' </summary>
    Public Function IsIncomeCategory(ByVal strCatID As String) As Boolean
        Dim sqlStr As String = ""
        Dim bResult As Boolean = False

        If (String.IsNullOrEmpty(strCatID) Or (Not IsNumeric(strCatID))) Then
            Return bResult
        Else
            sqlStr = " SELECT CAT_TYPE FROM T_CATEGORY WHERE CAT_CD = " & strCatID
            dtTemp = Me.executeSQL(sqlStr)
            If (dtTemp IsNot Nothing) AndAlso dtTemp.Rows.Count > 0 Then
                If (dtTemp.Rows(0).Item("CAT_TYPE") = "1") Then bResult = True
            End If

            dtTemp = Nothing
            Return bResult
        End If
    End Function

    ''' <summary>
    ''' Returns the highest CAT_CD as text, or an empty string when the query fails.
    ''' </summary>
    Public Function getCategoryNumber() As String
        Dim sqlStr As String = " SELECT MAX(CAT_CD) AS MAXCATCD FROM T_CATEGORY "

        Dim maxCatNo As String = String.Empty

        dtTemp = executeSQL(sqlStr)

        If (dtTemp IsNot Nothing) Then
            maxCatNo = db.FixDBNull(dtTemp.Rows(0).Item("MAXCATCD"), "")
        End If
        Return maxCatNo

    End Function
End Class
