Imports System.IO
Imports System.Text
Imports System.Reflection
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.Application

Public Class ucLoadStocks

    ''' <summary>
    ''' Values match list view column indices 0, 1 and 2.
    ''' </summary>
    Private Enum Arrow As Integer
        CKey = 0
        CName = 1
        CPrice = 2
    End Enum
    Public bPROD As Boolean = True      ' control testing or output mode

    ' INITIALIZING THE PARENT FORM VARIABLE
    Private frmParent As frmArrows

    ''' <summary>
    ''' The GUID is the COM interface identifier. The methods must stay in this order because COM
    ''' calls them by slot. PreserveSig returns the HRESULT as an Integer instead of raising an
    ''' exception.
    ''' </summary>
    <ComImport(), Guid("7FD52380-4E07-101B-AE2D-08002B2EC713"), ComVisible(True), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Public Interface IPersistStreamInit
        Sub GetClassID(ByRef pClassID As Guid)
        <PreserveSig()> Function IsDirty() As Integer
        <PreserveSig()> Function Load(ByVal pstm As System.Runtime.InteropServices.ComTypes.IStream) As Integer
        <PreserveSig()> Function Save(ByVal pstm As System.Runtime.InteropServices.ComTypes.IStream, ByVal fClearDirty As Boolean) As Integer
        <PreserveSig()> Function GetSizeMax(<[In](), Out(), MarshalAs(UnmanagedType.U8)> ByRef pcbSize As Long) As Integer
        <PreserveSig()> Function InitNew() As Integer
    End Interface

    Private Sub ucLoadStocks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The host form must be a frmArrows, since its TS_LBL_MSG status label is written
        ' throughout this control.
        frmParent = Me.ParentForm
        ' bPROD is read only here, so it must be set before the control loads.
        If bPROD Then
            ddl_FileName.Enabled = False
            Button1.Visible = False
            lstResults.Visible = False
            lstSymbol.Visible = False
        End If
        headerDetail()
        frmParent.TS_LBL_MSG.Text = "جاهز"
    End Sub

    ''' <summary>
    ''' Rebuilds the 11 columns. Other code reads sub-items by position: 0 symbol, 1 company, 2 last
    ''' price, 3 change amount, 4 change rate, 5 trades, 6 traded quantity, 7 open, 8 high, 9 low,
    ''' 10 an empty filler column.
    ''' </summary>
    Private Sub headerDetail()
        ' CLEAR EXISTING ALL ITEMS
        lv_Arrows.Clear()

        ' ADDING NEW COLUMNS
        Dim ch As ColumnHeader

        ch = New ColumnHeader()
        With ch
            .Text = "الرمز"
            .Width = 50
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "الشركه"
            .Width = 150
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "آخر السعر"
            .Width = 80
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "قيمة التغير"
            .Width = 80
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "نسبة التغير"
            .Width = 80
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "عدد الصفقات"
            .Width = 80
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "الكميه المتداوله"
            .Width = 100
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "الأفتتاح"
            .Width = 90
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "الأعلى"
            .Width = 90
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = "الأدنى"
            .Width = 90
        End With
        lv_Arrows.Columns.Add(ch)

        ch = New ColumnHeader()
        With ch
            .Text = ""
            .Width = 10
        End With
        lv_Arrows.Columns.Add(ch)

    End Sub
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        ' IsAvailable only reports that some network connection exists; it does not check that the
        ' site answers.
        If My.Computer.Network.IsAvailable = False Then
            MsgBox("ألرجاء الأتصال بشبكة الأنترنت و ثم أعادة المحاوله")
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        txt_Result.Text = ""
        lstResults.Items.Clear()

        lv_Arrows.Clear()

        ' open empty table
        headerDetail()

        ' Initialize the Buttons
        btnLoad.Enabled = False
        btnLoadFile.Enabled = False

        ' reset all label values
        txtIndex.Text = ""
        txtChngAmount.Text = ""
        txtChngRate.Text = ""
        txtDate.Text = ""

        ddl_FileName.Text = "http://www.tadawul.com.sa/wps/portal/!ut/p/.cmd/cs/.ce/7_0_A/.s/7_0_4AI/_s.7_0_A/7_0_4AI"

        ' Element 2
        frmParent.TS_LBL_MSG.Text = "الأتصال بالشبكه و تحميل بيانات الشركات ..."
        ' The raw page text stays in txt_Result for the whole run because updateSymbol searches it
        ' while rows are built.
        txt_Result.Text = readPageBody(Trim(ddl_FileName.Text))

        frmParent.TS_LBL_MSG.Text = "تجهيز الملف للعرض ..."
        ' Only these exact spellings of the script tag markers are removed before the page is
        ' written into a second document; other spellings pass through.
        txt_Result.Text = txt_Result.Text.Replace("<SCRIPT>", "")
        txt_Result.Text = txt_Result.Text.Replace("<SCRIPT ", "")
        txt_Result.Text = txt_Result.Text.Replace("</SCRIPT>", "")
        txt_Result.Text = txt_Result.Text.Replace("<script ", "")
        txt_Result.Text = txt_Result.Text.Replace("</script>", "")

        Try
            ' read the html file ( string )
            GetTableText(txt_Result.Text)

            ' 1- read the main arrows companies
            readArrowsLst()

            ' 2- load the indexes
            ArrowsIndex()
        Finally
            ' re-enable the buttons, also when the page could not be read
            btnLoad.Enabled = True
            btnLoadFile.Enabled = True
        End Try

        ' cursor arrow
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' The save step runs last because saveDailyPrices reads the date that ArrowsIndex placed
        ' in txtDate.
        frmParent.TS_LBL_MSG.Text = "جاهز"

        ' 3- save the details into database tables
        Save_Hist_ToDB()
    End Sub
    ''' <summary>
    ''' Reads the address with WebRequest as UTF-8. On failure the exception message, source and
    ''' stack trace are returned in place of the page.
    ''' </summary>
    Private Function readHtmlPage(ByVal strURL As String) As String    ' read the file online or locally
        Dim objWebRequest As System.Net.WebRequest
        Dim objWebResponse As System.Net.WebResponse
        Dim objStreamReader As System.IO.StreamReader
        Dim strWebContent As String

        Try
            objWebRequest = System.Net.WebRequest.Create(strURL)
            objWebResponse = objWebRequest.GetResponse()

            objStreamReader = New System.IO.StreamReader(objWebResponse.GetResponseStream(), System.Text.Encoding.UTF8)
            strWebContent = objStreamReader.ReadToEnd()
            objStreamReader.Close()

            Dim res As New StringBuilder(strWebContent)

            MsgBox(countNumberOfLines(strURL))

            Return strWebContent
        Catch ex As Exception
            strWebContent = ""
            strWebContent += ex.Message & vbCrLf
            strWebContent += ex.Source & vbCrLf
            strWebContent += ex.StackTrace
        End Try

        Return strWebContent
    End Function
    ''' <summary>
    ''' Returns the number of lines, 0 for an empty file, or -1 after a message when the file is
    ''' missing or unreadable.
    ''' </summary>
    Private Function countNumberOfLines(ByVal strFileName As String) As Integer
        Dim sr As StreamReader
        Dim countLines As Integer = 0
        Try
            sr = New StreamReader(strFileName)
            While IsNothing(sr.ReadLine()) = False
                countLines = countLines + 1
            End While
            sr.Close() 'When finishing use the Close method

            Return countLines
        Catch ex As FileNotFoundException
            MsgBox("مشكله: هذا الملف " & strFileName & " غير موجود.", , "الملف غير موجود")
            Return -1
        Catch ex As Exception
            MsgBox("مشكله: لايمكن قرآة الملف " & strFileName & " سوف يتم الغاء عملية القرآءة", , "خطأ في قرآءة الملف")
            Return -1
        End Try
    End Function
    Private Sub btnLoadFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        Dim openFileDlg As New OpenFileDialog()

        ' The first filter entry covers both .txt and .htm files and is the one selected by
        ' FilterIndex 1.
        openFileDlg.Filter = "txt files (*.txt);Html files (*.htm)|*.txt;*.htm|All files (*.*)|*.*"
        openFileDlg.FilterIndex = 1
        openFileDlg.RestoreDirectory = True

        If openFileDlg.ShowDialog() = DialogResult.OK Then

            ddl_FileName.Text = openFileDlg.FileName

            txt_Result.Text = ""
            lstResults.Items.Clear()

            lv_Arrows.Clear()

            ' open empty table
            headerDetail()

            ' reset all label values
            txtIndex.Text = ""
            txtChngAmount.Text = ""
            txtChngRate.Text = ""
            txtDate.Text = ""

            ' The chosen file path goes through the same readPageBody call as the web address.
            ' Unlike the web path, this one does not strip script tags and does not write to the
            ' database.
            txt_Result.Text = readPageBody(Trim(ddl_FileName.Text))

            ' read the html file ( string )
            GetTableText(txt_Result.Text)

            ' 1- read the main arrows companies
            readArrowsLst()

            ' 2- load the indexes
            ArrowsIndex()

        End If
    End Sub
    Public Function readPageBody(ByVal strURL As String) As String
        ' DESCRIPTION: open the URL into browser 
        ' read the URL
        ' wait until the document status becomes complete.
        ' EXCEPTION: if detect a case of declination to load the URL, the function
        ' will show and error message to the user and return with "Error"
        Dim xPersist As IPersistStreamInit
        Dim xDomDoc As mshtml.HTMLDocument
        Dim xWB As mshtml.IHTMLDocument2

        Try

            ' Create the new HTML Document instance.
            xDomDoc = New mshtml.HTMLDocument
            ' The new document has to be initialised through IPersistStreamInit.InitNew before
            ' createDocumentFromUrl is called on it.
            xPersist = CType(xDomDoc, IPersistStreamInit)
            xPersist.InitNew()
            xWB = xDomDoc.createDocumentFromUrl(strURL, String.Empty)
            Dim strHTML As String
            ' Returns only when readyState becomes "complete"; there is no time limit. DoEvents
            ' keeps messages pumping so the load can progress. It also lets other clicks run in
            ' the middle of this call; the web load path disables both load buttons while it runs.
            While xWB.readyState <> "complete"
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Application.DoEvents()
            End While
            ' Cursor normal
            System.Windows.Forms.Cursor.Current = Cursors.Default
            strHTML = xWB.body.outerHTML()
            Return strHTML
        Catch ex As Exception
            MsgBox(ex.Message, , "Fun Function Error")
            ' The caller receives the text "Error", which parses to no cells. As a result no rows
            ' are shown and nothing is saved.
            Return "Error"
        End Try
    End Function
    Public Function GetTableText(ByVal sHTML As String) As String

        Dim mIDoc As mshtml.IHTMLDocument2
        Dim nBodyElement As mshtml.IHTMLElement
        ' MSHTML's collection of elements.      
        Dim cElementTR As mshtml.IHTMLElementCollection
        Dim i As Integer
        ' Each object of type IHTMLElement in MSHTML's collection.      
        Dim nTD As mshtml.IHTMLElement
        Dim ary As Object() = New Object(0) {}

        ' The contents of the page are already stored in a string, so open a blank page
        ' and write the HTML contained in the string to it. The blank page
        ' is automatically parsed, which creates the table object model.
        mIDoc = New mshtml.HTMLDocument
        mIDoc.close()
        mIDoc.open("about:blank", Missing.Value, Missing.Value, Missing.Value)

        ary(0) = sHTML

        ' A failed write is ignored, and the cells found afterwards are used as they are.
        Try
            mIDoc.write(ary)
        Catch ex As Exception
            ' Do nothing.
        End Try

        ' release the array
        ary = Nothing

        ' Get the body element from the blank HTML page. The body element contains
        ' the HTML data that was entered. 
        nBodyElement = mIDoc.body

        ' Using MSHTML's built-in GetElementsByTagName method, return a
        ' collection of TD elements from the page.
        cElementTR = nBodyElement.getElementsByTagName("TD")

        ' Cells are appended in document order with the "TD : " prefix. Every parser in this class
        ' indexes into lstResults by that order and strips that prefix.
        For i = 0 To (cElementTR.length - 1)
            ' Get the current item in the collection.
            nTD = cElementTR.item(i)
            lstResults.Items.Add(nTD.tagName + " : " + nTD.innerText)
        Next
        Return "OK"
    End Function

    'WHEN DISPLAY INDEX VALUES, A SUM FOR THE ITEM-CONTENT WITHIN THE ARRAY IS USED SO
    'ONLY A CORRECT DATA ENTRY CAN DISPLAY THE CONTENT.
    Private Sub ArrowsIndex()
        ' AFTER READING THE VARIABLES CONTENT, LOCATE THE IMPORTANT INFOR AND DISPLAY IT.
        Dim iIndex As Integer
        Dim iLen As Integer
        Dim strIndx As String
        Dim strValue As String
        Dim strChngAmt As String
        Dim strChngRat As String
        Dim strDate As String

        strIndx = ""
        iIndex = lstResults.Items.Count - 1
        For i As Integer = 0 To iIndex

            ' Each list entry reads "TD : text". The prefix is 5 characters, so Mid from position
            ' 6 gives the cell text, e.g. "TD : 12.50" gives "12.50".
            strIndx = Trim(Mid(lstResults.Items(i), 6))

            lstSymbol.Items.Add(i & ": " & strIndx)
            ' After the general index label come its value at +1, the change amount and rate
            ' together at +3, and the date at +5. The label must therefore sit at least five cells
            ' before the end of the list.
            If strIndx.Equals("المؤشر العام") Then
                strValue = Mid(lstResults.Items(i + 1), 6)
                strChngRat = Mid(lstResults.Items(i + 3), 6)
                strDate = Mid(lstResults.Items(i + 5), 6)

                ' split the change amount from the change rate
                iLen = strChngRat.IndexOf(" ") + 1
                strChngAmt = Mid(strChngRat, 1, iLen)
                strChngRat = Mid(strChngRat, iLen)

                ' checking the color and display the content
                If CDec(strChngAmt) < 0 Then
                    txtIndex.ForeColor = Color.Red
                    txtChngAmount.ForeColor = Color.Red
                    txtChngRate.ForeColor = Color.Red
                    txtDate.ForeColor = Color.Red
                ElseIf CDec(strChngAmt) > 0 Then
                    txtIndex.ForeColor = Color.Green
                    txtChngAmount.ForeColor = Color.Green
                    txtChngRate.ForeColor = Color.Green
                    txtDate.ForeColor = Color.Green
                ElseIf CDec(strChngAmt) = 0 Then
                    txtIndex.ForeColor = Color.Black
                    txtChngAmount.ForeColor = Color.Black
                    txtChngRate.ForeColor = Color.Black
                    txtDate.ForeColor = Color.Black
                End If

                txtIndex.Text = strValue  ' i+1
                txtChngAmount.Text = strChngAmt ' i+3
                txtChngRate.Text = strChngRat
                ' txtDate is later parsed with CDate by the export and passed to saveDate for the
                ' database, so it must hold the page's date text.
                txtDate.Text = strDate ' i+5

                Exit For
            End If
        Next
    End Sub
    Public Function GetTableText2(ByVal sHTML As String) As String

        Dim mIDoc As mshtml.IHTMLDocument2
        Dim nBodyElement As mshtml.IHTMLElement
        ' MSHTML's collection of elements.      
        Dim cElementTR As mshtml.IHTMLElementCollection
        Dim i As Integer
        ' Each object of type IHTMLElement in MSHTML's collection.      
        Dim nTD As mshtml.IHTMLElement
        Dim ary As Object() = New Object(0) {}

        ' The contents of the page are already stored in a string, so open a blank page
        ' and write the HTML contained in the string to it. The blank page
        ' is automatically parsed, which creates the table object model.
        mIDoc = New mshtml.HTMLDocument
        mIDoc.close()
        mIDoc.open("about:blank", Missing.Value, Missing.Value, Missing.Value)

        ary(0) = sHTML
        ' Unlike GetTableText, a failure in write propagates to the caller here.
        mIDoc.write(ary)

        ' release the array
        ary = Nothing

        ' Get the body element from the blank HTML page. The body element contains
        ' the HTML data that was entered. 
        nBodyElement = mIDoc.body

        ' Using MSHTML's built-in GetElementsByTagName method, return a
        ' collection of TD elements from the page.
        cElementTR = nBodyElement.getElementsByTagName("TD")

        For i = 0 To (cElementTR.length - 1)
            ' Get the current item in the collection.
            nTD = cElementTR.item(i)
            lstResults.Items.Add(nTD.tagName + " : " + nTD.innerText)
        Next

        Return ""
    End Function

    ''' <summary>
    ''' Performs the same lookup as ArrowsIndex but only shows the values in a message box. The
    ''' button is hidden in the designer and again when bPROD is True.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim iIndex As Integer
        Dim strIndx As String
        Dim strValue As String
        Dim strChngAmt As String
        Dim strChngRat As String
        Dim strDate As String

        strIndx = ""
        iIndex = lstResults.Items.Count - 1
        For i As Integer = 0 To iIndex

            strIndx = Trim(Mid(lstResults.Items(i), 6))

            lstSymbol.Items.Add(i & ": " & strIndx)
            If strIndx.Equals("المؤشر العام") Then
                strValue = Mid(lstResults.Items(i + 1), 6)
                strChngRat = Mid(lstResults.Items(i + 3), 6)
                strDate = Mid(lstResults.Items(i + 5), 6)

                ' split the change amount from the change rate
                Dim iLen As Integer = strChngRat.IndexOf(" ") + 1
                strChngAmt = Mid(strChngRat, 1, iLen)
                strChngRat = Mid(strChngRat, iLen)

                MsgBox(strValue & vbCrLf & strChngAmt & vbCrLf & strChngRat & vbCrLf & strDate, , "المؤشر العام")
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Finds the first cell equal to "الرياض", compared without trimming, and starts the company
    ''' walk there. If no cell matches, the grid stays empty.
    ''' </summary>
    Private Sub readArrowsLst()
        Dim arr(5) As String

        Dim iCount As Integer = lstResults.Items.Count - 1
        Dim strKEY As String
        For i As Integer = 0 To iCount
            strKEY = Mid(lstResults.Items(i), 6)

            If strKEY.Equals("الرياض") Then
                FillArrowLV(i)
                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Walks the flat cell list from the first company cell. It builds one list view row per
    ''' company and one shaded row per sector. Each company takes 14 consecutive cells. A sector
    ''' header that follows a company takes 3 cells, the first holding the sector name. The walk
    ''' ends when the cell after a company is blank after trimming, so the list must end with such a
    ''' cell or the index runs past its end.
    ''' </summary>
    Private Sub FillArrowLV(ByVal iIndex As Integer)
        ' Eleven slots, one per list view column, so SubItems(0) to SubItems(10) exist when sector
        ' rows are shaded. Slot 10 is never filled.
        Dim arr(10) As String
        Dim iRowColor As Int16
        ' iRowColor always equals the number of rows already added when a row is appended.
        ' Example: sector at 0, company at 1, next sector at 2 and its first company at 3.
        iRowColor = 0
        Dim bFoundSector As Boolean = False

        Dim strKey As String

        strKey = Trim(Mid(lstResults.Items(iIndex), 6))

        ' insert the first sector row
        arr(0) = ""
        arr(1) = "البنوك"
        lv_Arrows.Items.Add(New ListViewItem(arr))
        ' emphasize arrow item
        lv_Arrows.Items(iRowColor).UseItemStyleForSubItems = False
        lv_Arrows.Items(iRowColor).SubItems(1).Font = _
               New Font(lv_Arrows.Items(iRowColor).SubItems(1).Font, _
                FontStyle.Bold)

        lv_Arrows.Items(iRowColor).SubItems(0).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(1).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(2).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(3).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(4).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(5).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(6).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(7).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(8).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(9).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(10).BackColor = Color.Lavender
        lv_Arrows.Items(iRowColor).SubItems(1).ForeColor = Color.DarkBlue
        iRowColor += 1

        ' initiate symbol code
        Dim intSymbolPos As Integer = 0
        Dim strSymbol As String = ""
        Do While (strKey.Length > 0)
            ' -------------------------------------------------------------------------------
            ' detect if there is an arrow pointer or not
            arr(0) = updateSymbol(intSymbolPos)

            ' -------------------------------------------------------------------------------
            arr(1) = Mid(lstResults.Items(iIndex), 6)
            ' Offsets from the company name cell: +1 last price, +3 change amount, +4 change rate,
            ' +5 number of trades, +6 traded quantity, +11 open, +12 high, +13 low. Cells +2 and
            ' +7 to +10 are not read. The export and database code read these values back by
            ' column index.
            arr(2) = FormatMoney(Mid(lstResults.Items(iIndex + 1), 6))
            arr(3) = FormatMoney(Mid(lstResults.Items(iIndex + 3), 6))
            arr(4) = Mid(lstResults.Items(iIndex + 4), 6)
            arr(5) = Mid(lstResults.Items(iIndex + 5), 6)
            arr(6) = FormatMoney(Mid(lstResults.Items(iIndex + 6), 6))
            arr(7) = FormatMoney(Mid(lstResults.Items(iIndex + 11), 6))
            arr(8) = FormatMoney(Mid(lstResults.Items(iIndex + 12), 6))
            arr(9) = FormatMoney(Mid(lstResults.Items(iIndex + 13), 6))

            lv_Arrows.Items.Add(New ListViewItem(arr))
            ' The sign of the change amount picks the row colour; zero keeps the default colour.
            If (arr(3) < 0) Then
                lv_Arrows.Items(iRowColor).ForeColor = Color.Red
            ElseIf (arr(3) > 0) Then
                lv_Arrows.Items(iRowColor).ForeColor = Color.Green
            ElseIf (arr(3) = 0) Then
            End If
            iIndex += 14
            strKey = Trim(Mid(lstResults.Items(iIndex), 6))

            ' Only these seven names are recognised as sector headers. Any other header text is
            ' read as a company name, with the cells after it taken as its figures.
            If strKey.Equals("الصناعة") Or _
                strKey.Equals("الاسمنت") Or _
                strKey.Equals("الخدمات") Or _
                strKey.Equals("الكهرباء") Or _
                strKey.Equals("الاتصالات") Or _
                strKey.Equals("التأمين") Or _
                strKey.Equals("الزراعة") Then
                ' Skips the three header cells, so iIndex points at the next company's name cell
                ' again.
                iIndex += 3

                Select Case (strKey)
                    Case "الصناعة"
                        arr(0) = ""
                        arr(1) = "الصناعة"
                    Case "الاسمنت"
                        arr(0) = ""
                        arr(1) = "الاسمنت"
                    Case "الخدمات"
                        arr(0) = ""
                        arr(1) = "الخدمات"
                    Case "الكهرباء"
                        arr(0) = ""
                        arr(1) = "الكهرباء"
                    Case "الاتصالات"
                        arr(0) = ""
                        arr(1) = "الاتصالات"
                    Case "التأمين"
                        arr(0) = ""
                        arr(1) = "التأمين"
                    Case "الزراعة"
                        arr(0) = ""
                        arr(1) = "الزراعة"
                End Select
                arr(2) = ""
                arr(3) = ""
                arr(4) = ""
                arr(5) = ""
                arr(6) = ""
                arr(5) = ""
                arr(6) = ""
                arr(7) = ""
                arr(8) = ""
                arr(9) = ""

                iRowColor += 1
                lv_Arrows.Items.Add(New ListViewItem(arr))
                ' emphasize arrow item
                lv_Arrows.Items(iRowColor).UseItemStyleForSubItems = False
                lv_Arrows.Items(iRowColor).SubItems(1).Font = _
                    New Font(lv_Arrows.Items(iRowColor).SubItems(1).Font, _
                    FontStyle.Bold)

                lv_Arrows.Items(iRowColor).SubItems(0).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(1).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(2).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(3).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(4).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(5).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(6).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(7).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(8).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(9).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(10).BackColor = Color.Lavender
                lv_Arrows.Items(iRowColor).SubItems(1).ForeColor = Color.DarkBlue

                iRowColor += 1
                bFoundSector = True
            Else
                bFoundSector = False
            End If

            If bFoundSector = False Then
                iRowColor += 1
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Finds the next "symbol=" in the raw page held in txt_Result, so that text must still hold
    ''' the page while rows are built. intPos is carried between calls. A value of 0 means search
    ''' from the start; otherwise the search resumes 7 characters on, past the previous match.
    ''' </summary>
    Public Function updateSymbol(ByRef intPos As Integer) As String
        Dim strSymbol As String = ""
        ' detect if there is an arrow pointer field
        If intPos = 0 Then
            intPos = txt_Result.Text.IndexOf("symbol=")
        Else
            intPos = txt_Result.Text.IndexOf("symbol=", intPos + 7)
        End If

        ' set the arrow directions
        strSymbol = Mid(txt_Result.Text, intPos + 8, 4)
        ' A non-digit second character yields an empty key. An empty key makes the row look like a
        ' sector row to the export and save steps.
        If Not (IsNumeric(strSymbol.Substring(1, 1))) Then
            Return ""
        End If
        Return strSymbol
    End Function

    Public Function GetTableText_1(ByVal sHTML As String) As String

        Dim mIDoc As mshtml.IHTMLDocument2
        Dim nBodyElement As mshtml.IHTMLElement
        ' MSHTML's collection of elements.      
        Dim cElementTR As mshtml.IHTMLElementCollection
        Dim i As Integer
        ' Each object of type IHTMLElement in MSHTML's collection.      
        Dim nTD As mshtml.IHTMLElement
        Dim ary As Object() = New Object(0) {}

        ' The contents of the page are already stored in a string, so open a blank page
        ' and write the HTML contained in the string to it. The blank page
        ' is automatically parsed, which creates the table object model.
        mIDoc = New mshtml.HTMLDocument
        mIDoc.close()
        mIDoc.open("about:blank", Missing.Value, Missing.Value, Missing.Value)

        ary(0) = sHTML
        ' Unlike GetTableText, a failure in write propagates to the caller here.
        mIDoc.write(ary)

        ' release the array
        ary = Nothing

        ' Get the body element from the blank HTML page. The body element contains
        ' the HTML data that was entered. 
        nBodyElement = mIDoc.body

        ' Using MSHTML's built-in GetElementsByTagName method, return a
        ' collection of TD elements from the page.
        cElementTR = nBodyElement.getElementsByTagName("TD")

        For i = 0 To (cElementTR.length - 1)
            ' Get the current item in the collection.
            nTD = cElementTR.item(i)
            lstResults.Items.Add(nTD.tagName + " : " + nTD.innerText)
        Next

        Return ""
    End Function

#Region "META STOCKS"
    ''' <summary>
    ''' Writes one line per company row, skipping sector rows. Each line holds symbol, D, date as
    ''' yyyyMMdd, open, high, low, close and volume.
    ''' </summary>
    Private Sub btnMetaStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMetaStock.Click
        ' GET DAILY VALUE
        Dim dtSystem As DateTime
        Dim saveFileDlg As New SaveFileDialog()
        Dim iItems As Integer
        Dim strFileName As String = ""
        Dim sw As StreamWriter

        iItems = lv_Arrows.Items.Count
        If iItems = 0 Then
            MessageBox.Show("لايوجد بيانات للتحويل", "لايوجد بيانات", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1, _
                            MessageBoxOptions.RtlReading)
            Exit Sub
        End If

        ' ESTABLISH THE FILE NAME TO BE SAVED.----------+
        '                                               |
        ' FORMAT: METASTOCK_YYYYMMDD.TXT                |
        '                                               |
        ' THERE ARE TWO ELEMENT IN SAVING PROCESS       |
        ' 1- APPLY THE FILE EXTENSION TXT               |
        ' 2- CREATING A STREAM WRITER AND WRITE         |
        ' --------------------------------------------- +
        Try
            ' GET DAILY VALUE
            dtSystem = CDate(txtDate.Text)

            strFileName = "MetaStock_" & dtSystem.Year & _
                Format(dtSystem.Month, "00") & _
                Format(dtSystem.Day, "00") & ".txt"

            With saveFileDlg
                .FileName = strFileName
                .Filter = "Text files (*.txt)|*.txt"
                If (.ShowDialog() = DialogResult.OK) Then
                    strFileName = .FileName
                    ' The writer is only created when the user confirms the dialog; cancelling
                    ' exits before anything is written.
                    sw = New StreamWriter(strFileName)

                Else
                    Exit Sub
                End If
            End With

        Catch ex As Exception
            MessageBox.Show("مشكله في فتح الملف المطلوب", "مشكله في الملف", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1, _
                            MessageBoxOptions.RtlReading)
            Exit Sub
        End Try

        ' -------------------------------------------------------------------------------
        ' FAST WRITER TO THE CURRENT FILE
        Try
            Dim strLine As String = ""
            Dim strSymbol As String = ""
            For i As Integer = 0 To iItems - 1
                strSymbol = Trim(lv_Arrows.Items(i).Text) ' get the SYMBOL
                ' Sector rows have an empty key and are skipped.
                If strSymbol.Length > 0 Then

                    strLine = ""
                    ' STOCK SYMBOL
                    strLine += strSymbol & ","

                    ' FREQUANCY
                    strLine += "D" & ","

                    ' DTYYYYMMDD
                    strLine += Format(dtSystem, "yyyyMMdd") & ","

                    ' OPEN
                    strLine += CDec(lv_Arrows.Items(i).SubItems(7).Text).ToString("###0.00;(###0.00);#0.00") & ","

                    ' HIGH
                    strLine += CDec(lv_Arrows.Items(i).SubItems(8).Text).ToString("###0.00;(###0.00);#0.00") & ","

                    ' LOW
                    strLine += CDec(lv_Arrows.Items(i).SubItems(9).Text).ToString("###0.00;(###0.00);#0.00") & ","

                    ' CLOSE
                    strLine += CDec(lv_Arrows.Items(i).SubItems(Arrow.CPrice).Text).ToString("###0.00;(###0.00);#0.00") & ","

                    ' VOL
                    strLine += CDec(lv_Arrows.Items(i).SubItems(6).Text).ToString("###0;(###0);#0")

                    sw.WriteLine(strLine)

                End If
            Next

            ' close the StreamWriter
            sw.Close()
            MessageBox.Show("لقد تم انشاء الملف", "مشكله في الملف", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1, _
                            MessageBoxOptions.RtlReading)
        Catch ex As Exception
            sw.Close()
            MessageBox.Show("مشكله في انشاء الملف", "مشكله في الملف", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1, _
                            MessageBoxOptions.RtlReading)
        End Try
    End Sub

#End Region


    Private Sub lv_Arrows_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles lv_Arrows.Layout
        'ADJuste the last column WIDTH
        If lv_Arrows.Columns.Count > 0 Then
            ' A width of -2 sizes the last column to fill the remaining width, so the empty filler
            ' column absorbs resizing.
            lv_Arrows.Columns(lv_Arrows.Columns.Count - 1).Width = -2
        End If
    End Sub

#Region "Database Connections"
    Private Sub Save_Hist_ToDB()

        ' Runs only when the grid has rows, so a failed load writes nothing. Sectors are saved
        ' first, then companies, then prices.
        If lv_Arrows.Items.Count > 0 Then
            ' save sectors
            frmParent.TS_LBL_MSG.Text = "تحديث بيانات القطاعات .. الرجاء الآنتظار ..."
            saveSectors()
            frmParent.TS_LBL_MSG.Text = "تحديث بيانات الشركات .. الرجاء الآنتظار ..."
            saveCompany()
            frmParent.TS_LBL_MSG.Text = "تحديث بيانات الآسعار اليوميه للشركات .. الرجاء الآنتظار ..."
            saveDailyPrices()
            frmParent.TS_LBL_MSG.Text = "جاهز"
        End If

    End Sub
    Private Sub saveSectors()
        ' INSERT NEW SECTOR
        Dim dbConn As New OleDbConnection(curDB)
        Dim dbComm As New OleDbCommand
        Dim iRchk As Integer

        Dim strSQL As String = ""
        Dim iSeq As Integer = 0
        Dim strLine As String = ""
        Dim strVal As String = ""
        Try
            ' CHECK THE CURRENT SECTOR BEFORE INSERT IT.
            For i As Integer = 0 To lv_Arrows.Items.Count - 1
                strLine = lv_Arrows.Items(i).Text
                ' Sector rows are the ones with an empty key column.
                If strLine.Length = 0 Then
                    strVal = lv_Arrows.Items(i).SubItems(1).Text ' get the SECTOR VALUE

                    ' CHECK IF THE SECTOR EXIST OR NOT.
                    If checkSector(strVal) = False Then
                        ' The connection is opened and closed around each insert; checkSector and
                        ' getMaxSeq use connections of their own.
                        dbConn.Open()
                        dbComm.Connection = dbConn

                        ' GET THE MAX SECOTR SEQ
                        iSeq = getMaxSeq(" SELECT max(sec_seq) FROM T_SECTORS ")

                        ' CREATE A NEW SECTOR ENTRY
                        strSQL = ""

                        ' The new SEC_SEQ comes from getMaxSeq: max + 1, or 1 for an empty table.
                        ' On error getMaxSeq returns -1, and that value is inserted as is.
                        strSQL += " INSERT INTO T_SECTORS ( SEC_SEQ, SEC_NAME, SEC_STATUS ) VALUES ( "
                        strSQL += iSeq & " , "
                        strSQL += "?, '1')"

                        dbComm.CommandText = strSQL
                        dbComm.Parameters.Clear()
                        ' OLE DB binds parameters by the position of the ? markers, not by name,
                        ' so parameters must be added in marker order.
                        dbComm.Parameters.AddWithValue("@SEC_NAME", strVal)

                        iRchk = dbComm.ExecuteNonQuery()

                        dbConn.Close()
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace, , "DBError SaveSectors() function")
        Finally
            dbConn.Close()
            dbConn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True if any sector has this name. A database error is reported and returns False, so
    ''' the caller then tries to insert.
    ''' </summary>
    Private Function checkSector(ByVal sSecName As String) As Boolean
        'Return true, -> Sector is already INSERTED
        'Return false, -> Sector is NOT INSERTED
        Dim dbConn As New OleDbConnection(curDB)
        Dim dbComm As New OleDbCommand
        Dim strSQL As String = ""
        Dim dbDataReader As OleDbDataReader

        Try
            dbConn.Open()
            dbComm.Connection = dbConn
            strSQL = " SELECT * FROM T_SECTORS WHERE SEC_NAME = ?"
            dbComm.CommandText = strSQL
            dbComm.Parameters.AddWithValue("@SEC_NAME", sSecName)
            dbDataReader = dbComm.ExecuteReader(CommandBehavior.CloseConnection)
            If Not (dbDataReader Is Nothing) Then
                If dbDataReader.HasRows Then
                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace, , "DBError checkSector() function")
        Finally
            dbConn.Close()
            dbConn.Dispose()
        End Try
        Return False
    End Function
    Private Sub saveCompany()
        ' INSERT COMPANY
        Dim dbConn As New OleDbConnection(curDB)
        Dim dbComm As New OleDbCommand
        Dim iRchk As Integer

        Dim strSQL As String = ""
        Dim iSeq As Integer = 0
        Dim strLine As String = ""
        Dim strVal As String = ""
        ' iSecSeq counts the sector rows passed so far. Companies under the first sector get 1,
        ' those under the second get 2, and so on. The value is the row's position in this list,
        ' not read from T_SECTORS.
        Dim iSecSeq As Integer = 0
        Try
            ' CHECK THE CURRENT COMPANY BECAUSE THE TABLE ( COMPANY )
            ' CONTAIN FIELD FOR SECTOR SEQ.
            For i As Integer = 0 To lv_Arrows.Items.Count - 1
                strLine = lv_Arrows.Items(i).Text
                If strLine.Length > 0 Then
                    ' Existence is decided by company name; checkCompany matches on COMP_NAME.
                    strVal = lv_Arrows.Items(i).SubItems(Arrow.CName).Text ' get the COMPANY NAME VALUE

                    ' CHECK IF THE COMPANY EXIST OR NOT.
                    If checkCompany(strVal) = False Then
                        ' STEP 1: GET THE MAX COMPANY SEQUANCE PER CURRENT SECTOR
                        ' strVal CONTAIN THE COMPANY NAME  ///  strLine contain the company key
                        iSeq = getMaxSeq(" SELECT max(COMP_SEQ) FROM T_COMPANY WHERE COMP_SEC_SEQ = " & iSecSeq)

                        ' STEP 1: OPEN DB CONNECTION
                        dbConn.Open()
                        dbComm.Connection = dbConn

                        ' STEP 2: CREATE COMPANY ENTRY
                        strSQL = ""

                        ' COMP_SEQ is the next number within the current sector. Example: a sector
                        ' holding sequences up to 5 gives 6.
                        strSQL += " INSERT INTO T_COMPANY ( COMP_CODE, COMP_NAME, COMP_SEQ, COMP_SEC_SEQ, COMP_STATUS, COMP_FAVORITE ) VALUES ( "
                        strSQL += "?,"
                        strSQL += "?,"
                        strSQL += iSeq & ","
                        strSQL += iSecSeq & ","
                        strSQL += "'1',"
                        strSQL += "'2')"

                        ' STEP 3: GET THE READY COMMAND AND EXECUTE IT.
                        dbComm.CommandText = strSQL
                        dbComm.Parameters.Clear()
                        dbComm.Parameters.AddWithValue("@COMP_CODE", strLine)
                        dbComm.Parameters.AddWithValue("@COMP_NAME", lv_Arrows.Items(i).SubItems(Arrow.CName).Text)

                        iRchk = dbComm.ExecuteNonQuery()

                        ' STEP 4: CLOSE THE CONNECTION.
                        dbConn.Close()
                    End If
                Else
                    ' CHECK THE LINE LENGTH TO QUALIFY AND ADJUST SECTOR CONTAINER VARIABLE
                    If strLine.Length = 0 Then
                        ' Every non-company row advances the sector counter.
                        iSecSeq += 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace, , "DBError saveCompany() function")
        Finally
            If Not (dbConn Is Nothing) Then
                dbConn.Close()
                dbConn.Dispose()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Returns True if any company has this name. A database error is reported and returns False.
    ''' </summary>
    Private Function checkCompany(ByVal sCompCode As String) As Boolean
        'Return true, -> COMPANY is already INSERTED
        'Return false, -> COMPANY is NOT INSERTED
        Dim dbConn As New OleDbConnection(curDB)
        Dim dbComm As New OleDbCommand
        Dim strSQL As String = ""
        Dim dbDataReader As OleDbDataReader

        Try
            dbConn.Open()
            dbComm.Connection = dbConn
            strSQL = " SELECT * FROM T_COMPANY WHERE COMP_NAME = ?"
            dbComm.CommandText = strSQL
            dbComm.Parameters.AddWithValue("@COMP_NAME", sCompCode)
            dbDataReader = dbComm.ExecuteReader(CommandBehavior.CloseConnection)
            If Not (dbDataReader Is Nothing) Then
                If dbDataReader.HasRows Then
                    Return True
                End If
            End If
            dbConn.Close()
            Return False
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace, , "DBError checkCompany() function")
        Finally
            If Not (dbConn Is Nothing) Then
                dbConn.Close()
                dbConn.Dispose()
            End If
        End Try
        Return False

    End Function
    Private Sub saveDailyPrices()
        ' CHECKUP THE CURRENT DAILY PRICES AND
        ' IF THE CURRENT DATE IS EXISTED ON DATABASE THEN
        ' ASK IT ->
        '   DELETE DAILY PRICES & REPLACE IT BY CURRENT VALUES
        '   OTHER WISE LEAVE IT AS IT IS.
        Dim dbConn As New OleDbConnection(curDB)
        Dim dbComm As New OleDbCommand
        Dim iRchk As Integer = 0
        Dim culture As New System.Globalization.CultureInfo("en-US")

        Dim strSQL As String = ""
        Dim iSeq As Integer = 0
        Dim strLine As String = ""
        Dim strVal As String = ""
        Dim iSecSeq As Integer = 0

        ' DAILY PRICES VALUES
        Dim strComp_Code As String
        Dim strLast As String
        Dim strChName As String
        Dim strChRate As String
        Dim strOpen As String
        Dim strHigh As String
        Dim strLow As String
        Dim strvol As String = "I"
        Dim strTrTotal As String
        Dim strTrAllTot As String
        Dim strDate As String

        ' FIRST: SAVE THE SYSDATE AS STRING
        strDate = saveDate(txtDate.Text)

        ' INITIALIZE THE VARIABLES
        strComp_Code = ""
        strLast = ""
        strChName = ""
        strChRate = ""
        strTrTotal = ""
        strTrAllTot = ""
        strOpen = ""
        strHigh = ""
        strLow = ""
        Try

            ' STEP 1: CHECK THE DAILY SYSDATE
            If checkDate(strDate) Then
                ' Existing rows for the date trigger a question whose default is No. No leaves the
                ' stored prices untouched; Yes deletes every row of that date before inserting
                ' again.
                Dim res As DialogResult
                res = MessageBox.Show("لقد تم تحديث بيانات الأسعار سابقا، هل تريد مواصلة التحديث الآن؟", "لقد تم التحديث سابقا", _
                                MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question, _
                                MessageBoxDefaultButton.Button2, _
                                MessageBoxOptions.RtlReading)
                If res = DialogResult.No Then
                    Exit Sub
                End If

                ' check if Yes
                If res = DialogResult.Yes Then
                    ' DELETE ALL DAILY PRICES OF THAT DATE AND REPLACE THEM BY THE CURRENT VALUES
                    DeleteDailyPrices(strDate)
                End If
            Else

            End If

            ' STEP 1: OPEN DB CONNECTION
            dbConn.Open()
            dbComm.Connection = dbConn

            ' One connection serves all inserts and no transaction is used, so rows inserted
            ' before a failing row stay in the table.
            For i As Integer = 0 To lv_Arrows.Items.Count - 1
                strLine = lv_Arrows.Items(i).Text

                If strLine.Length > 0 Then

                    '1: GET THE COMPANT CODE
                    strVal = lv_Arrows.Items(i).SubItems(Arrow.CName).Text ' get the COMPANY NAME VALUE

                    strComp_Code = lv_Arrows.Items(i).SubItems(Arrow.CKey).Text
                    ' A company row whose cells do not convert with CDec or CDbl ends the loop at
                    ' that row through the catch.
                    strLast = CDec(lv_Arrows.Items(i).SubItems(Arrow.CPrice).Text).ToString("###0.00;(###0.00);#0.00")
                    strChName = CDec(lv_Arrows.Items(i).SubItems(3).Text).ToString("###0.00;(###0.00);#0.00")
                    strChRate = CDec(lv_Arrows.Items(i).SubItems(4).Text).ToString("###0.00;(###0.00);#0.00")
                    strTrTotal = (CDbl(lv_Arrows.Items(i).SubItems(5).Text)).ToString("###0;(###0);#0")
                    strTrAllTot = (CDbl(lv_Arrows.Items(i).SubItems(6).Text)).ToString("###0;(###0);#0")
                    strOpen = CDec(lv_Arrows.Items(i).SubItems(7).Text).ToString("###0.00;(###0.00);#0.00")
                    strHigh = CDec(lv_Arrows.Items(i).SubItems(8).Text).ToString("###0.00;(###0.00);#0.00")
                    strLow = CDec(lv_Arrows.Items(i).SubItems(9).Text).ToString("###0.00;(###0.00);#0.00")

                    ' STEP 2: CREATE THE DAILY PRICE ENTRY
                    strSQL = ""
                    strSQL += " INSERT INTO T_DAILY_PRICES ( PRC_DATE, PRC_COMP_CODE, PRC_LAST, PRC_CHNG_AMT, "
                    strSQL += "    PRC_CHNG_RATE, PRC_TRAN_TOTAL, PRC_TRAN_ALLTOTAL, PRC_START, PRC_MAX, PRC_MIN ) VALUES ( "
                    strSQL += "?,"
                    strSQL += "?,"
                    ' Numeric values are concatenated into the SQL text in the current culture's
                    ' format, so the decimal separator must be a period. Only the date and company
                    ' code are parameters.
                    strSQL += CDec(strLast) & ", "
                    strSQL += CDec(strChName) & ","
                    strSQL += CDec(strChRate) & ","
                    strSQL += strTrTotal & ","
                    strSQL += strTrAllTot & ","
                    strSQL += CDec(strOpen) & ","
                    strSQL += CDec(strHigh) & ","
                    strSQL += CDec(strLow) & ")"

                    ' STEP 3: GET THE READY COMMAND AND EXECUTE IT.
                    dbComm.CommandText = strSQL
                    dbComm.Parameters.Clear()
                    dbComm.Parameters.AddWithValue("@PRC_DATE", strDate)
                    dbComm.Parameters.AddWithValue("@PRC_COMP_CODE", strComp_Code)
                    iRchk = dbComm.ExecuteNonQuery()
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & vbCrLf & ex.Source & vbCrLf & vbCrLf & ex.StackTrace & vbCrLf & vbCrLf & strSQL, , "DBError saveDailyPrices() function")
        Finally
            If Not (dbConn Is Nothing) Then
                dbConn.Close()
                dbConn.Dispose()
            End If
        End Try
    End Sub

    Private Sub DeleteDailyPrices(ByVal sdate As String)
        Dim dbConn As New OleDbConnection(curDB)
        Dim dbComm As New OleDbCommand
        Dim iRchk As Integer
        Dim strSQL As String = ""

        Try
            ' STEP 1: OPEN DB CONNECTION
            dbConn.Open()
            dbComm.Connection = dbConn

            ' STEP 2: DELETE THE DAILY PRICES OF THE DATE
            strSQL = ""

            strSQL += " DELETE FROM T_DAILY_PRICES WHERE PRC_DATE = ?"

            ' STEP 3: GET THE READY COMMAND AND EXECUTE IT.
            dbComm.CommandText = strSQL
            dbComm.Parameters.AddWithValue("@PRC_DATE", sdate)
            iRchk = dbComm.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace, , "DBError DeleteDailyPrices() function")
        Finally
            If Not (dbConn Is Nothing) Then
                dbConn.Close()
                dbConn.Dispose()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Returns True when any price row exists for the date string; errors return False.
    ''' </summary>
    Private Function checkDate(ByVal sDate As String) As Boolean
        Dim dbConn As New OleDbConnection(curDB)
        Dim dbComm As New OleDbCommand
        Dim strSQL As String = ""
        Dim dbDataReader As OleDbDataReader

        Try
            dbConn.Open()
            dbComm.Connection = dbConn
            strSQL = " SELECT * FROM T_DAILY_PRICES WHERE PRC_DATE = ?"
            dbComm.CommandText = strSQL
            dbComm.Parameters.AddWithValue("@PRC_DATE", sDate)
            dbDataReader = dbComm.ExecuteReader(CommandBehavior.CloseConnection)
            If Not (dbDataReader Is Nothing) Then
                If dbDataReader.HasRows Then
                    Return True
                End If
            End If
            dbConn.Close()
            Return False
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace, , "DBError checkCompany() function")
        Finally
            If Not (dbConn Is Nothing) Then
                dbConn.Close()
                dbConn.Dispose()
            End If
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns MAX + 1 of the single column selected by strSQL. A NULL from an empty table counts
    ''' as 0, giving 1; a max of 7 gives 8. After showing an error it returns -1.
    ''' </summary>
    Private Function getMaxSeq(ByVal strSQL As String) As Integer
        ' CREATING CONNECTION TO RETRIEVE THE MAX SEQUENCE OF A TABLE
        Dim dbConn As New OleDbConnection(curDB)
        Dim dbComm As New OleDbCommand
        Dim objK As Object
        Dim iSequence As Integer = 0
        Dim strVal As String = ""

        Try
            ' OPEN DB AND RUN THE MAX COMMAND
            dbConn.Open()
            dbComm.Connection = dbConn

            ' GO
            dbComm.CommandText = strSQL
            objK = dbComm.ExecuteScalar()

            If IsDBNull(objK) Then
                objK = "0"
            End If

            ' ADJUST THE SEQUANCE
            iSequence = CInt(objK) + 1
            getMaxSeq = iSequence

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace, , "DBError getMaxSectorSeq() function")
            getMaxSeq = -1
        Finally
            If Not (dbConn Is Nothing) Then
                dbConn.Close()
                dbConn.Dispose()
            End If
        End Try

    End Function

#End Region

End Class
