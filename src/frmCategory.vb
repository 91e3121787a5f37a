''' <summary>
''' Maintains a two-level list of categories, main categories and the sub-categories under them, and
''' edits one record at a time through a clsCategory object. On load the list view columns are
''' built, the combos are bound (main categories from getMainCategory(0) plus fixed type, status and
''' frequency tables), and the list is filled. Selecting a row reloads cCat from its code and puts
''' the form in update mode "U". ADD_RECORD clears the inputs and switches to "N". SAVE_RECORD
''' copies the controls onto the shared cCat, then inserts or updates according to sAction and
''' reloads the list.
''' </summary>
Public Class frmCategory

    ''' <summary>
    ''' Code of the row last selected in the list, taken from the hidden first column.
    ''' </summary>
    Dim sCUR_Cat_Number As String = ""
    ''' <summary>
    ''' "U" saves through updateCATEGORY and "N" through InsertCATEGORY. The radio-button handlers
    ''' only react while it is "N".
    ''' </summary>
    Dim sAction As String = "U"
    ''' <summary>
    ''' Replaced on each row selection and reused by save. ADD_RECORD does not replace it, so an
    ''' insert goes through whichever object was last loaded.
    ''' </summary>
    Dim cCat As New clsCategory("", "")

    Private Sub frmCategory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LV_CAT_HEADER()
        Fill_Combo()
        LOAD_DATA()

        ' Math.Min picks index 1 when there are two or more rows and index 0 when there is one.
        ' Selecting fires SelectedIndexChanged, which loads that record's details.
        If lv_cat.Items.Count > 0 Then
            lv_cat.Focus()
            lv_cat.Items(Math.Min(1, lv_cat.Items.Count - 1)).Selected = True
        End If

    End Sub

    'Fill Combo Box
    Private Sub Fill_Combo()
        ' A parent code of 0 returns the main categories. LOAD_LV_CAT passes a main code to get
        ' that category's subs.
        Dim dt_cat_Main As DataTable = cCat.getMainCategory(0)

        Fill_ddl_cat_type()
        Fill_ddl_cat_status()
        Fill_ddl_cat_frequency()

        ' DataSource is set before ValueMember, so while binding, SelectedValue can briefly be a
        ' row object instead of a code (see mainCatClicked).
        ddl_CAT_DESC.DataSource = dt_cat_Main
        ddl_CAT_DESC.DisplayMember = "CAT_DESC"
        ddl_CAT_DESC.ValueMember = "CAT_CD"

    End Sub

    Private Sub LV_CAT_HEADER()

        Dim HED As ColumnHeader = Nothing

        '------------------------------------------
        lv_cat.Clear()

        ' The first two columns have width 0 and stay hidden. They hold the record code (read as
        ' item Text) and the parent code (SubItems(1)), and their order must match the sCAT slots
        ' in LOAD_LV_CAT.
        HED = New ColumnHeader()
        With HED
            .Text = "رقم"
            .Width = 0
        End With
        lv_cat.Columns.Add(HED)

        HED = New ColumnHeader()
        With HED
            .Text = "رقم الفئه الرئيسيه"
            .Width = 0
        End With
        lv_cat.Columns.Add(HED)

        HED = New ColumnHeader()
        With HED
            .Text = "فئه رئيسيه"
        End With
        lv_cat.Columns.Add(HED)

        HED = New ColumnHeader()
        With HED
            .Text = "فئه فرعيه"
        End With
        lv_cat.Columns.Add(HED)

        HED = New ColumnHeader()
        With HED
            .Text = "الميزانيه"
        End With
        lv_cat.Columns.Add(HED)

        HED = New ColumnHeader()
        With HED
            .Text = "مدة الميزانيه"
        End With
        lv_cat.Columns.Add(HED)

        HED = New ColumnHeader()
        With HED
            .Text = ""
            ' A width of -2 makes this last, unlabeled column stretch to fill the remaining width
            ' of the list.
            .Width = -2
        End With
        lv_cat.Columns.Add(HED)
    End Sub

    Private Sub LOAD_DATA()
        LOAD_LV_CAT()
    End Sub

    Private Sub LOAD_LV_CAT()

        Dim cCAT As New clsCategory("", "")
        ' Seven slots, one per column. Slot 6 is never assigned, which matches the filler column.
        Dim sCAT(6) As String 'This will contain lv items temporarily'
        Dim dtCat_Main As DataTable = Nothing
        Dim dtCat_Sub As DataTable = Nothing
        ' Index of the next item to add. It also counts sub rows, so it always points at the main
        ' row just added.
        Dim iCounter As Int16 = 0
        Dim dr_main As DataRow
        Dim dr_sub As DataRow

        lv_cat.Items.Clear()

        dtCat_Main = cCAT.getMainCategory(0)
        If dtCat_Main IsNot Nothing Then
            For Each dr_main In dtCat_Main.Rows
                sCAT(0) = dr_main("CAT_CD")
                sCAT(1) = ""
                sCAT(2) = dr_main("CAT_DESC")
                sCAT(3) = ""
                sCAT(4) = ""
                sCAT(5) = ""
                lv_cat.Items.Add(New ListViewItem(sCAT))

                ' Must be False, or the per-cell font and colours below are ignored in favour of
                ' the item's style.
                lv_cat.Items(iCounter).UseItemStyleForSubItems = False
                lv_cat.Items(iCounter).SubItems(2).Font = New Font(lv_cat.Items(iCounter).SubItems(2).Font, FontStyle.Bold)

                ' All seven cells of a main row are shaded so main rows stand apart from their
                ' plain sub rows.
                lv_cat.Items(iCounter).SubItems(0).BackColor = Color.Lavender
                lv_cat.Items(iCounter).SubItems(1).BackColor = Color.Lavender
                lv_cat.Items(iCounter).SubItems(2).BackColor = Color.Lavender
                lv_cat.Items(iCounter).SubItems(3).BackColor = Color.Lavender
                lv_cat.Items(iCounter).SubItems(4).BackColor = Color.Lavender
                lv_cat.Items(iCounter).SubItems(5).BackColor = Color.Lavender
                lv_cat.Items(iCounter).SubItems(6).BackColor = Color.Lavender

                iCounter = iCounter + 1

                If dtCat_Sub IsNot Nothing Then
                    dtCat_Sub.Clear()
                End If
                ' The main code is converted to Int16 and used as a parent filter, returning only
                ' this main's subs.
                dtCat_Sub = cCAT.getMainCategory(CType(dr_main("CAT_CD"), Int16))
                If dtCat_Sub IsNot Nothing Then
                    For Each dr_sub In dtCat_Sub.Rows
                        sCAT(0) = dr_sub("CAT_CD")
                        ' Sub rows carry their parent code here and main rows leave it empty.
                        ' ADD_RECORD relies on this to tell them apart.
                        sCAT(1) = dr_main("CAT_CD")
                        sCAT(2) = ""
                        sCAT(3) = dr_sub("CAT_DESC")
                        sCAT(4) = FormatMoney2(dr_sub("CAT_BUDGET"))
                        ' Stored codes "1" to "4" become the same labels the frequency combo
                        ' shows. Any other code leaves the cell empty.
                        sCAT(5) = getFrequency(dr_sub("CAT_FREQUENCY"))
                        lv_cat.Items.Add(New ListViewItem(sCAT))

                        iCounter = iCounter + 1
                    Next
                End If
            Next
            If lv_cat.Items.Count > 0 Then
                lv_cat.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                lv_cat.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                lv_cat.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                lv_cat.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                lv_cat.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
        End If
    End Sub

    Private Sub rb_mainCategory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_mainCategory.CheckedChanged
        ' In new mode, a main category's description is typed, so the combo becomes editable.
        ' getValues then reads its Text instead of a selected value.
        If sAction.Equals("N") And rb_mainCategory.Checked Then
            ddl_CAT_DESC.DropDownStyle = ComboBoxStyle.Simple
            txt_CAT_SUBDESC.Text = ""
            ddl_CAT_DESC.Text = ""

            txt_CAT_SUBDESC.Enabled = False
            ddl_CAT_DESC.Focus()
        ElseIf sAction.Equals("U") Then

        End If

    End Sub

    ''' <summary>
    ''' Locks the level choice for an existing record and returns to update mode.
    ''' </summary>
    Private Sub displayNormal()
        ddl_CAT_DESC.DropDownStyle = ComboBoxStyle.DropDownList
        rb_mainCategory.Enabled = False
        rb_subCategory.Enabled = False
        sAction = "U"
    End Sub

    Private Sub rb_subCategory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_subCategory.CheckedChanged
        ' Back from main category in new mode: the combo lists the main categories again.
        If sAction.Equals("N") And rb_subCategory.Checked Then
            ddl_CAT_DESC.DropDownStyle = ComboBoxStyle.DropDownList
            ' Guarded so an empty main list does not raise on index 0.
            If ddl_CAT_DESC.Items.Count > 0 Then ddl_CAT_DESC.SelectedIndex = 0
            txt_CAT_SUBDESC.Enabled = True
        End If
    End Sub

    Private Sub CalculateBudget()
        Dim dblBudget As Decimal = 0
    End Sub

    Private Sub lv_cat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv_cat.SelectedIndexChanged
        Click_Category()
    End Sub

    Private Sub Click_Category()
        ' Acts only when an item is returned. Clearing the selection also fires the change event.
        Dim li_cat As ListViewItem = getSelectedItem(lv_cat)
        If li_cat IsNot Nothing Then
            sCUR_Cat_Number = li_cat.Text
            LOAD_CAT_DETAIL()
        End If
    End Sub

    Private Sub LOAD_CAT_DETAIL()
        ' The record is rebuilt from the selected code, and its fields are copied into the
        ' controls.
        cCat = New clsCategory(String.Empty, sCUR_Cat_Number)
        ' "1" marks a main category, where the combo shows the record itself. Otherwise the combo
        ' shows the parent and the text box shows the sub's own description, mirroring getValues.
        If cCat.sCAT_MAIN = "1" Then
            rb_mainCategory.Checked = True
            ddl_CAT_DESC.SelectedValue = cCat.sCAT_CD
            txt_CAT_SUBDESC.Text = ""
            txt_CAT_SUBDESC.Enabled = False
        Else
            rb_subCategory.Checked = True
            ddl_CAT_DESC.SelectedValue = cCat.sCAT_PARENT
            txt_CAT_SUBDESC.Text = cCat.sCAT_DESC
            txt_CAT_SUBDESC.Enabled = True

        End If

        ddl_CAT_FREQUENCY.SelectedValue = cCat.sCAT_FREQUENCY
        ddl_CAT_TYPE.SelectedValue = cCat.sCAT_TYPE
        ddl_CAT_STATUS.SelectedValue = cCat.sCAT_STATUS
        txt_CAT_COMMENT.Text = cCat.sCAT_COMMENT
        txt_CAT_BUDGET.Text = cCat.sCAT_BUDGET


        ' Runs last so that, even after ADD_RECORD, the form ends in update mode with the level
        ' locked.
        displayNormal()
    End Sub

    Private Sub Fill_ddl_cat_frequency()

        Dim dr As DataRow 'Used to add new rows to the data table
        Dim dt As New DataTable 'temporary data table to store the values

        ' Ids are strings so SelectedValue matches the string codes held on cCat.
        dt.Columns.Add("FREQUENCY_DESC", GetType(System.String))
        dt.Columns.Add("FREQUENCY_ID", GetType(System.String))

        '--1--
        dr = dt.NewRow
        ' Codes "1" to "4" here must stay in step with the labels in getFrequency.
        dr("FREQUENCY_DESC") = "شهري"
        dr("FREQUENCY_ID") = "1"
        dt.Rows.Add(dr)
        '--2--
        dr = dt.NewRow
        dr("FREQUENCY_DESC") = "ربع سنوي"
        dr("FREQUENCY_ID") = "2"
        dt.Rows.Add(dr)
        '--3--
        dr = dt.NewRow
        dr("FREQUENCY_DESC") = "نصف سنوي"
        dr("FREQUENCY_ID") = "3"
        dt.Rows.Add(dr)
        '--4--
        dr = dt.NewRow
        dr("FREQUENCY_DESC") = "سنوي"
        dr("FREQUENCY_ID") = "4"
        dt.Rows.Add(dr)

        ddl_CAT_FREQUENCY.DataSource = dt
        ddl_CAT_FREQUENCY.DisplayMember = "FREQUENCY_DESC"
        ddl_CAT_FREQUENCY.ValueMember = "FREQUENCY_ID"

    End Sub

    Private Function getFrequency(ByVal sFreq As String) As String

        ' Defaults to an empty string, so an unknown code such as "5" yields "".
        getFrequency = ""

        Select Case sFreq
            Case "1"
                getFrequency = "شهري"
            Case "2"
                getFrequency = "ربع سنوي"
            Case "3"
                getFrequency = "نصف سنوي"
            Case "4"
                getFrequency = "سنوي"
            Case Else

        End Select

    End Function

    Private Sub Fill_ddl_cat_status()

        Dim dr As DataRow 'Used to add new rows to the data table
        Dim dt As New DataTable 'temporary data table to store the values

        dt.Columns.Add("STATUS_DESC", GetType(System.String))
        dt.Columns.Add("STATUS_ID", GetType(System.String))

        dr = dt.NewRow
        dr("STATUS_DESC") = "فعال"
        ' Status "1" is the default that ADD_RECORD selects. The other option uses "0".
        dr("STATUS_ID") = "1"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("STATUS_DESC") = "غير فعال"
        dr("STATUS_ID") = "0"
        dt.Rows.Add(dr)

        ddl_CAT_STATUS.DataSource = dt
        ddl_CAT_STATUS.DisplayMember = "STATUS_DESC"
        ddl_CAT_STATUS.ValueMember = "STATUS_ID"

    End Sub

    Private Sub Fill_ddl_cat_type()

        Dim dr As DataRow 'Used to add new rows to the data table
        Dim dt As New DataTable 'temporary data table to store the values

        dt.Columns.Add("TYPE_DESC", GetType(System.String))
        dt.Columns.Add("TYPE_ID", GetType(System.String))

        dr = dt.NewRow
        dr("TYPE_DESC") = "دخل"
        ' mainCatClicked picks "1" for an income parent and "2" otherwise.
        dr("TYPE_ID") = "1"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("TYPE_DESC") = "مصروف"
        dr("TYPE_ID") = "2"
        dt.Rows.Add(dr)

        ddl_CAT_TYPE.DataSource = dt
        ddl_CAT_TYPE.DisplayMember = "TYPE_DESC"
        ddl_CAT_TYPE.ValueMember = "TYPE_ID"
    End Sub

    Private Sub SAVE_RECORD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SAVE_RECORD.Click
        ' The controls must be copied onto cCat before either database call.
        getValues()
        If sAction.Equals("N") Then
            cCat.InsertCATEGORY()
            ' The combo is rebound only after an insert, so a newly added main category appears in
            ' it. An update only refreshes the list.
            Fill_Combo()
            LOAD_DATA()
        ElseIf sAction.Equals("U") Then
            cCat.updateCATEGORY()
            LOAD_DATA()
        End If
        sAction = "U"
    End Sub

    Private Sub getValues()
        Dim Msg As String

        ' A main category stores parent "0" and takes its description from the combo text. A sub
        ' stores "2" and needs a main selected in the combo for its parent code.
        If rb_mainCategory.Checked = True Then
            cCat.sCAT_MAIN = "1"
            cCat.sCAT_DESC = ddl_CAT_DESC.Text
            cCat.sCAT_PARENT = "0"
        Else
            cCat.sCAT_MAIN = "2"
            cCat.sCAT_DESC = txt_CAT_SUBDESC.Text
            cCat.sCAT_PARENT = ddl_CAT_DESC.SelectedValue.ToString
        End If

        ' A non-numeric budget is stored as "0" and written back to the box, e.g. "abc" becomes
        ' "0". Values like "12.5" pass unchanged.
        If Not IsNumeric(txt_CAT_BUDGET.Text.Trim) Then
            txt_CAT_BUDGET.Text = "0"
        End If

        cCat.sCAT_FREQUENCY = ddl_CAT_FREQUENCY.SelectedValue.ToString
        cCat.sCAT_BUDGET = txt_CAT_BUDGET.Text
        cCat.sCAT_TYPE = ddl_CAT_TYPE.SelectedValue.ToString
        cCat.sCAT_STATUS = ddl_CAT_STATUS.SelectedValue.ToString
        cCat.sCAT_COMMENT = txt_CAT_COMMENT.Text
        cCat.sCAT_EDIT_CD = "1"
        ' The edit date is today's date as text in the current culture's short format.
        cCat.sCAT_EDIT_DT = CStr(Today())

        Msg = ""

        Msg = Msg & "sCAT_MAIN: " & cCat.sCAT_MAIN & vbCrLf
        Msg = Msg & "sCAT_DESC: " & cCat.sCAT_DESC & vbCrLf
        Msg = Msg & "sCAT_PARENT: " & cCat.sCAT_PARENT & vbCrLf
        Msg = Msg & "sCAT_FREQUENCY: " & cCat.sCAT_FREQUENCY & vbCrLf
        Msg = Msg & "sCAT_BUDGET: " & cCat.sCAT_BUDGET & vbCrLf
        Msg = Msg & "sCAT_TYPE: " & cCat.sCAT_TYPE & vbCrLf
        Msg = Msg & "sCAT_STATUS: " & cCat.sCAT_STATUS & vbCrLf
        Msg = Msg & "sCAT_COMMENT: " & cCat.sCAT_COMMENT & vbCrLf
        Msg = Msg & "sCAT_EDIT_CD: " & cCat.sCAT_EDIT_CD & vbCrLf
        Msg = Msg & "sCAT_EDIT_DT: " & cCat.sCAT_EDIT_DT & vbCrLf & vbCrLf
        Msg = Msg & "Action Mode: " & sAction

    End Sub

    Private Sub ADD_RECORD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADD_RECORD.Click
        ' The selection is read before Fill_Combo rebinds the combos.
        Dim li_cat As ListViewItem = getSelectedItem(lv_cat)
        Dim sMainCATcode As String = ""
        Dim sPARENTCatCode As String = ""

        Fill_Combo()

        If Not (li_cat Is Nothing) Then
            sMainCATcode = li_cat.Text
            sPARENTCatCode = li_cat.SubItems(1).Text

            ' An empty parent column means a main row was selected, so it becomes the parent. For
            ' a sub row, its own parent is used. Either way the new record starts as a
            ' sub-category.
            If String.IsNullOrEmpty(sPARENTCatCode) Then
                rb_subCategory.Checked = True
                ddl_CAT_DESC.SelectedValue = sMainCATcode
            Else

                rb_subCategory.Checked = True
                ddl_CAT_DESC.SelectedValue = sPARENTCatCode
                txt_CAT_SUBDESC.Enabled = True

            End If
        End If

        txt_CAT_SUBDESC.Enabled = True
        txt_CAT_SUBDESC.Text = ""

        ' New records default to frequency "1", type "1" and status "1".
        ddl_CAT_FREQUENCY.SelectedValue = "1"
        ddl_CAT_TYPE.SelectedValue = "1"
        ddl_CAT_STATUS.SelectedValue = "1"

        txt_CAT_COMMENT.Text = ""
        txt_CAT_BUDGET.Text = "0"

        rb_mainCategory.Enabled = True
        rb_subCategory.Enabled = True

        ' Sets the type from the chosen parent's income check.
        mainCatClicked()

        ' Set last, so the radio handler fired by the Checked assignment above ran in the previous
        ' mode.
        sAction = "N"

    End Sub

    Private Sub ddl_CAT_DESC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_CAT_DESC.SelectedIndexChanged
        Try
            ' This event also fires while Fill_Combo rebinds, when SelectedValue can be Nothing.
            ' Any exception from that is dropped here.
            mainCatClicked()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mainCatClicked()

        ' During binding SelectedValue can be a row object whose text is not numeric. The
        ' IsNumeric check below skips that case.
        Dim sCatID As String = ddl_CAT_DESC.SelectedValue.ToString

        If IsNumeric(sCatID) Then

            ' An income parent sets type "1" and any other parent sets type "2".
            If cCat.IsIncomeCategory(sCatID) Then
                ddl_CAT_TYPE.SelectedValue = "1"
            Else
                ddl_CAT_TYPE.SelectedValue = "2"
            End If
        End If

    End Sub

    Private Sub EXIT_WINDOW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EXIT_WINDOW.Click
        ' Nothing is written until SAVE_RECORD, so closing discards unsaved edits.
        Me.Close()
    End Sub

End Class
