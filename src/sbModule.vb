' Shared helpers and global state for a Windows Forms app: Hijri month names, filling combo boxes
' from a query, money and date formatting, clearing and enabling panel controls, and right-to-left
' message boxes. The date helpers force en-US formatting, so stored and shown dates keep a
' month-first Gregorian layout whatever the thread culture is. Forms share the public fields, and
' displayDBError reads bProduction to choose its message.
Option Strict Off
Option Explicit On 

Imports System.Globalization
Imports System.Threading

Module sbModule
    Public GS_CUR_YEAR As String = ""
    Public curYear As String = ""
    Public GS_APP_NAME As String = ""
    Public GB_APPCONFIG_CHANGED As Boolean = False
    ''' <summary>
    ''' Jet OLE DB connection string for the database file in the executable's startup folder;
    ''' FillCombo passes it to each Arrows.db instance it creates.
    ''' </summary>
    Public curDB As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\SAARROWS.SAD;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    Public GN_CUR_USER As Integer = 1
    Public ci As CultureInfo
    Public GS_ACC As String = ""
    Public GS_TRAN_SEQ As String = ""
    Public GS_ACC_DESC As String = ""
    Public GS_ACC_BALANCE As String = ""
    Public HijriD2 As HijriCalendar

    ''' <summary>
    ''' When True, displayDBError shows a fixed message in place of the raw error text.
    ''' </summary>
    Public bProduction As Boolean = True

    ''' <summary>
    ''' Looks up a month number in an array indexed 1 to 12, leaving slot 0 empty; any number
    ''' outside that range returns a fixed fallback string instead of throwing.
    ''' </summary>
    Function MonthName(ByVal monthNumber As Integer) As String
        Dim months(12) As String
        If monthNumber >= 1 And monthNumber <= 12 Then
            months(1) = "محرم"
            months(2) = "صفر"
            months(3) = "ربيع الأول"
            months(4) = "ربيع الثاني"
            months(5) = "جمادى الأولى"
            months(6) = "جمادى الثانية"
            months(7) = "رجب"
            months(8) = "شعبان"
            months(9) = "رمضان"
            months(10) = "شوال"
            months(11) = "ذو القعدة"
            months(12) = "ذو الحجة"
            MonthName = months(monthNumber)
        Else
            MonthName = "مشكله"
        End If
    End Function
    ''' <summary>
    ''' Returns the first selected item, or Nothing when the selection is empty.
    ''' </summary>
    Function getSelectedItem(ByVal lvTarget As ListView) As ListViewItem
        Dim selectedSet As ListView.SelectedListViewItemCollection
        selectedSet = lvTarget.SelectedItems
        getSelectedItem = Nothing

        If lvTarget.SelectedItems.Count > 0 Then
            For Each li As ListViewItem In selectedSet
                getSelectedItem = li
                Exit Function
            Next
        End If
    End Function

    ''' <summary>
    ''' Returns True only when the query yields rows; with no rows the combo is left unbound and the
    ''' function returns the default False.
    ''' </summary>
    Function FillCombo(ByVal combo As ComboBox, ByVal sql As String, ByVal TextField As String, ByVal ValueField As String, Optional ByVal DefaultValue As String = Nothing) As Boolean
        ' The old binding is cleared first, so a query with no rows leaves the combo empty rather
        ' than showing stale items.
        combo.DataSource = Nothing
        Dim db As New Arrows.db(curDB)
        Dim ds As New DataSet
        Dim dt As DataTable
        dt = db.FillDataset(sql, "").Tables(0)
        If dt.Rows.Count = 0 Then
            Exit Function
        End If
        combo.DataSource = dt
        combo.DisplayMember = TextField
        combo.ValueMember = ValueField
        ' Assigned after DataSource and ValueMember so the default is matched against the
        ' ValueField column; Nothing leaves no value chosen.
        combo.SelectedValue = DefaultValue
        Return True
    End Function

    ''' <summary>
    ''' Null or empty input gives "0.00", non-numeric text comes back unchanged, and numbers get two
    ''' decimals with grouping, negatives in parentheses, for example "-1234.5" becomes
    ''' "(1,234.50)". Parsing and separators follow the current culture.
    ''' </summary>
    Function FormatMoney(ByVal strValue As String) As String
        Dim f As String = ""
        Dim tempval As String = db.FixDBNull(strValue, "0.00")
        If Not strValue Is Nothing And Not strValue = "" Then
            If IsNumeric(strValue) Then
                f = CDec(strValue).ToString("#,##0.00;(#,##0.00);#0.00")
                Return f
            End If
        Else
            strValue = "0.00"
        End If
        Return strValue
    End Function

    ''' <summary>
    ''' Same as FormatMoney except negatives carry a leading minus, so "-1234.5" becomes
    ''' "-1,234.50".
    ''' </summary>
    Function FormatMoney2(ByVal strValue As String) As String
        Dim f As String = ""
        Dim tempval As String = db.FixDBNull(strValue, "0.00")
        If Not strValue Is Nothing And Not strValue = "" Then
            If IsNumeric(strValue) Then
                f = CDec(strValue).ToString("#,##0.00;-#,##0.00;#0.00")
                Return f
            End If
        Else
            strValue = "0.00"
        End If
        Return strValue
    End Function

    ''' <summary>
    ''' Only direct children of the panel are visited, and types are matched by exact name, so
    ''' controls inside nested containers are left as they are; every combo must hold at least one
    ''' item for index 0 to be valid.
    ''' </summary>
    Sub ClearForm(ByVal pnlControl As Panel)
        Dim c As Control
        Dim cname As String
        Dim varControl As ComboBox
        For Each c In pnlControl.Controls
            cname = UCase(TypeName(c))

            Select Case cname
                Case "TEXTBOX"
                    c.Text = ""
                Case "COMBOBOX"
                    varControl = CType(c, ComboBox)
                    varControl.SelectedIndex = 0
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Only direct children are changed; a disabled child container also stops input to the
    ''' controls inside it.
    ''' </summary>
    Sub EnableControls(ByVal pnlControl As Panel, ByVal bFlag As Boolean)
        Dim c As Control
        For Each c In pnlControl.Controls
            c.Enabled = bFlag
        Next
    End Sub
    Public Sub LV_Selectlastitem(ByVal lv As ListView)
        Dim nmax As Short
        ' The Integer count narrows into a Short under Option Strict Off, so lists above 32767
        ' items overflow here.
        nmax = lv.Items.Count
        nmax = nmax - 1
        If nmax < 0 Then
            Exit Sub
        End If
        ' Focus is given first so the new selection is visible as highlighted.
        lv.Focus()
        lv.Items(nmax).Selected = True
    End Sub

    Public Sub displayError(ByVal sErrMsg As String, Optional ByVal sTitle As String = "")
        If String.IsNullOrEmpty(sTitle) Then sTitle = "برنامج المحفظه الشخصيه"
        MessageBox.Show(sErrMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
    End Sub
    ''' <summary>
    ''' In production the caller's text and title are ignored and a fixed message and caption are
    ''' shown.
    ''' </summary>
    Public Sub displayDBError(ByVal sError As String, Optional ByVal sTitle As String = "")
        Dim ErrMsg As String
        Dim sBoxCaption As String
        If String.IsNullOrEmpty(sTitle) Then sTitle = "برنامج المحفظه الشخصيه"
        If Not bProduction Then
            MessageBox.Show(sError, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
        Else
            If bProduction Then
                ErrMsg = "خطأ في أدخال البيانات، الرجاء تعديل الخطأ ثم المحاوله من جديد"
                sBoxCaption = "برنامج المحفظه الشخصيه"
                MessageBox.Show(ErrMsg, sBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            End If
        End If
    End Sub
    Public Sub displayMsg(ByVal sErrMsg As String, Optional ByVal sTitle As String = "")
        If String.IsNullOrEmpty(sTitle) Then sTitle = "برنامج المحفظه الشخصيه"
        MessageBox.Show(sErrMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
    End Sub

    ''' <summary>
    ''' Today's date as MM/dd/yyyy using en-US, which also means the Gregorian calendar: month 3,
    ''' day 5 yields "03/05/" followed by the four-digit year.
    ''' </summary>
    Public Function getGregDate() As String
        Dim d As Date = Now.Date
        Dim myCI As New System.Globalization.CultureInfo("en-US")
        Dim myWorkingDate As String = String.Empty
        Try
            myWorkingDate = d.ToString("MM/dd/yyyy", myCI.DateTimeFormat)
        Catch e As System.Exception
            MsgBox(e.Message & vbNewLine & vbNewLine & e.Source & vbNewLine & vbNewLine & e.StackTrace)
            Return String.Empty
        End Try
        Return myWorkingDate
    End Function
    ''' <summary>
    ''' An empty format falls back to MM/dd/yyyy; on a bad format the details are shown and an empty
    ''' string is returned.
    ''' </summary>
    Public Function getGregDate(ByVal dDate As Date, Optional ByVal sFormat As String = "") As String
        Dim myCI As New System.Globalization.CultureInfo("en-US")
        Dim myWorkingDate As String = String.Empty
        If String.IsNullOrEmpty(sFormat) Then
            sFormat = "MM/dd/yyyy"
        End If
        Try
            myWorkingDate = dDate.ToString(sFormat, myCI.DateTimeFormat)
        Catch e As System.Exception
            MsgBox(e.Message & vbNewLine & vbNewLine & e.Source & vbNewLine & vbNewLine & e.StackTrace & vbNewLine & vbNewLine & "dDate: " & dDate & vbNewLine & "sFormat: " & sFormat, , "AAAASSSS")
            Return String.Empty
        End Try
        Return myWorkingDate
    End Function

    ''' <summary>
    ''' The thread culture is switched to en-US so the text parses month-first and the "d" short
    ''' date comes out as M/d/yyyy; the saved culture is restored on both the success and the error
    ''' path.
    ''' </summary>
    Public Function saveDate(ByVal dDate As String) As String
        Dim sDate As String = String.Empty
        Dim curCI As System.Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            sDate = Convert.ToDateTime(dDate).ToString("d")
            Thread.CurrentThread.CurrentCulture = curCI
        Catch e As System.Exception
            Thread.CurrentThread.CurrentCulture = curCI
            MsgBox(e.Message & vbNewLine & vbNewLine & e.Source & vbNewLine & vbNewLine & e.StackTrace & vbNewLine & vbNewLine & "dDate: " & dDate, , "AAAASSSS")
            Return String.Empty
        End Try
        Return sDate
    End Function

    ''' <summary>
    ''' Formats as year, day, month, for example day 5 of month 3 gives "yyyy/05/03" with the year
    ''' filled in.
    ''' </summary>
    Public Function displayDate(ByVal sDate As Date) As String
        Return getGregDate(sDate, "yyyy/dd/MM")
    End Function

End Module
