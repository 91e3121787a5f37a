''' <summary>
''' Holds shared formatting helpers and an exporter that copies a ListView into a new, visible Excel
''' workbook through COM automation. The date and percent helpers are independent one-line
''' conversions. The exporter writes the column headers to row 1 and each item to the rows below,
''' turning column indexes into letter addresses. It keeps a table of ListView colours already
''' loaded into the workbook palette, so each colour gets one slot.
''' </summary>
Public Class cSAArrows


    ''' <summary>
    ''' Empty arguments fall back to defaults: no format means MM/dd/yyyy and no date means today. A
    ''' given date string is parsed by Convert.ToDateTime under the current culture, so text it
    ''' cannot parse throws FormatException to the caller.
    ''' </summary>
    Public Shared Function getArrowsDate(Optional ByVal sDate As String = "", Optional ByVal sFormat As String = "") As String

        If String.IsNullOrEmpty(sFormat) Then
            sFormat = "MM/dd/yyyy"
        End If

        If String.IsNullOrEmpty(sDate) Then
            getArrowsDate = Now.Date.ToString(sFormat)
        Else
            getArrowsDate = Convert.ToDateTime(sDate).ToString(sFormat)
        End If

    End Function

     ''' <summary>
     ''' The two format sections give positives and negatives the same grouped, two-decimal shape:
     ''' 1234.5 gives "1,234.50%" and -0.5 gives "-0.50%". The value is not multiplied by 100, so
     ''' 0.05 gives "0.05%"; the separators follow the current culture.
     ''' </summary>
     Public Shared Function fixPCT(ByVal decAmount As Decimal) As String
        fixPCT = decAmount.ToString("#,#0.00;-#,#0.00") & "%"
    End Function


    ''' <summary>
    ''' Excel stays open and visible for the user, and the function always returns an empty string.
    ''' Errors from the automation calls themselves are not caught here.
    ''' </summary>
    Public Shared Function ExportListViewToExcel(ByVal MyListView As ListView) As String

        Dim xApp As New Excel.ApplicationClass
        Dim nextColorIndex As Int16
        Dim iCount As Int16

        Dim letterIndex As Integer
        Dim iCol As Int16
        Dim colorCodeBG As Boolean
        Dim sFirstLetter As String
        Dim colorCodeFG As Boolean
        Dim vals As New System.Collections.Hashtable
        Dim li As ListViewItem
        Dim sBGColor, sFGColor As String
        Dim ex As Exception

        ' Palette slots are handed out from 1 upward, and vals maps a colour's ToString text to
        ' its slot.
        nextColorIndex = 1
        colorCodeBG = True
        colorCodeFG = True

        xApp.Visible = True
        xApp.Workbooks.Add()
        xApp.Worksheets(1).Select()
        xApp.Sheets(1).Name = "المحفظه"
        For iCol = 0 To MyListView.Columns.Count - 1
            ' Only indexes 0 to 254 get addresses; a wider list stops at that point with a
            ' message.
            If iCol > 254 Then
                MsgBox("Too many Colums added")
                Exit For
            Else
                ' Splits the index into a letter (iCol mod 26) and a prefix count (iCol \ 26). iCol
                ' 27 gives "ab" and iCol 254 gives "iu". Excel accepts lowercase addresses.
                letterIndex = iCol
                iCount = 0
                While letterIndex > 25
                    letterIndex = letterIndex - 26
                    iCount = iCount + 1
                End While
                sFirstLetter = Chr(97 + letterIndex)
                If iCount > 0 Then
                    sFirstLetter = Chr(96 + iCount) & sFirstLetter
                End If
                xApp.Range(sFirstLetter & 1).Value = MyListView.Columns(iCol).Text
                xApp.Range(sFirstLetter & 1).Font.Name = MyListView.Font.Name
                xApp.Range(sFirstLetter & 1).Font.Size = MyListView.Font.Size
            End If
        Next
        Dim irow As Int16
        irow = 2
        For Each li In MyListView.Items

            ' SubItems(0) is the item's own text, so column a holds the item text and its subitems
            ' follow.
            For iCol = 0 To li.SubItems.Count - 1
                If iCol > 254 Then
                    MsgBox("Too many Colums added")
                    Exit For
                Else
                    letterIndex = iCol
                    iCount = 0
                    While letterIndex > 25
                        letterIndex = letterIndex - 26
                        iCount = iCount + 1
                    End While
                    sFirstLetter = Chr(97 + letterIndex)
                    If iCount > 0 Then
                        sFirstLetter = Chr(96 + iCount) & sFirstLetter
                    End If
                    xApp.Range(sFirstLetter & irow).Value = li.SubItems(iCol).Text
                    xApp.Range(sFirstLetter & irow).Font.Name = li.Font.Name
                    xApp.Range(sFirstLetter & irow).Font.Size = li.Font.Size
                    ' A missing key makes vals.Item return Nothing, which Convert.ToString turns
                    ' into an empty string. An empty result therefore marks a colour that has no
                    ' slot yet.
                    colorCodeFG = False
                    colorCodeBG = False
                    Try
                        sBGColor = Convert.ToString(vals.Item(li.BackColor.ToString))
                        If sBGColor = "" Then
                            colorCodeBG = True
                        End If

                        sFGColor = Convert.ToString(vals.Item(li.ForeColor.ToString))
                        If sFGColor = "" Then
                            colorCodeFG = True
                        End If
                    Catch ex
                        colorCodeFG = False
                        colorCodeBG = False
                    End Try
                    ' New slots are added only while fewer than 40 are used and only when the back
                    ' colour is not opaque white (ToArgb -1). Items on a white background
                    ' therefore register neither of their colours.
                    If nextColorIndex < 40 And (colorCodeFG Or colorCodeBG) And li.BackColor.ToArgb <> -1 Then
                        If colorCodeBG = True Then
                            vals.Add(li.BackColor.ToString, nextColorIndex)
                            ' VB's RGB packs the value as red + green*256 + blue*65536, the order
                            ' Excel's palette takes; pure red gives 255.
                            xApp.Workbooks(1).Colors(nextColorIndex) = RGB(li.BackColor.R, li.BackColor.G, li.BackColor.B)
                            nextColorIndex = nextColorIndex + 1
                        End If
                        If colorCodeFG = True Then
                            vals.Add(li.ForeColor.ToString, nextColorIndex)
                            xApp.Workbooks(1).Colors(nextColorIndex) = RGB(li.ForeColor.R, li.ForeColor.G, li.ForeColor.B)
                            nextColorIndex = nextColorIndex + 1
                        End If
                    End If
                    ' The row colours are set on the whole row once for every subitem. A colour with
                    ' no palette entry leaves the row's colour as it is.
                    xApp.Rows(irow & ":" & irow).select()
                    If vals.ContainsKey(li.BackColor.ToString) Then xApp.Selection.Interior.ColorIndex = vals.Item(li.BackColor.ToString)
                    If vals.ContainsKey(li.ForeColor.ToString) Then xApp.Selection.Font.ColorIndex = vals.Item(li.ForeColor.ToString)
                End If
            Next
            irow = irow + 1
        Next
        ' Fits every column to its contents, then selects A1 so the sheet opens at its top-left
        ' cell.
        xApp.Cells.Select()
        xApp.Cells.EntireColumn.AutoFit()
        xApp.Cells.range("A1").select()
        Return ""
    End Function

End Class
