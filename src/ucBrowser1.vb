' Hosts a tabbed web browser inside the parent form, where each tab page holds a WebBrowser as its
' first control. Toolbar buttons, the address box and a site list act on the browser in the
' selected tab. The site list is filled from the T_URLS table when the control loads. The
' Navigating and Navigated handlers attached to each new browser update the tab caption, store the
' loaded URL in the tab's Tag and set the parent form's status label. Every caught exception goes
' to displayExp, which shows details only outside production.
Imports System.Data.OleDb
Imports Arrows.sbModule
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Public Class ucBrowser1

    ''' <summary>
    ''' Set on Load and used by the navigation handlers to write the status label, so no navigation
    ''' event may fire before Load has run.
    ''' </summary>
    Private frmParent As frmArrows
    Private Sub ucBrowser1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmParent = Me.ParentForm
        TSTXT_ADDRESS.Focus()
        ' The site list is loaded before the first navigation, so the combo is bound before any
        ' page request starts.
        load_urls()
        gotoSyvoVex()
    End Sub


    Private Sub gotoSyvoVex()
        'check first you have a connection
        Dim real_con As Boolean = My.Computer.Network.IsAvailable
        ' The start page is only requested when a network is available; otherwise the first tab
        ' stays blank.
        If real_con Then
            tabControl1.TabPages(tabControl1.SelectedIndex).Text = "http://www.syvovex.com"
            webBrowser1.Navigate("http://www.syvovex.com")
        End If

    End Sub

    Private Sub browser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs)
        frmParent.TS_LBL_MSG.Text = "تحميل ..."
    End Sub

    Private Sub browser_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs)
        Try

            ' The caption and Tag go to the tab page that holds the browser that navigated.
            Dim webBrowser As WebBrowser = CType(sender, WebBrowser)
            ' The sender is cast rather than using a field, so the same handler serves every
            ' browser created by createNewTP.
            Dim document As HtmlDocument = webBrowser.Document
            Dim titleElements As HtmlElementCollection = document.GetElementsByTagName("title")

            ' The page title is preferred for the caption, and the URL is the fallback when the
            ' page has no title element.
            If titleElements.Count > 0 Then
                webBrowser.Parent.Text = titleElements(0).InnerText
            Else
                webBrowser.Parent.Text = e.Url.ToString
            End If
            ' The Tag keeps the loaded URL so tabControl1_Selected can put it back in the address
            ' box when the user returns to this tab.
            webBrowser.Parent.Tag = e.Url.ToString

            frmParent.TS_LBL_MSG.Text = "جاهز"
        Catch ex As Exception
            displayExp(ex)

        End Try


    End Sub

    Private Sub tabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs)
        ' A tab that has not finished a navigation has no Tag, so the address box is cleared
        ' instead.
        If tabControl1.SelectedTab.Tag <> Nothing Then
            TSTXT_ADDRESS.Text = tabControl1.SelectedTab.Tag.ToString
        Else
            TSTXT_ADDRESS.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' bCombo picks the address source: True takes the selected combo value, and False takes the
    ''' address box text.
    ''' </summary>
    Private Sub navigateToURL(Optional ByVal bCombo As Boolean = False)
        Dim urlAddress As String = ""
        Try
            ' Every navigation opens and selects a new tab first, so the browser found on the next
            ' line is always the fresh one.
            createNewTP()
            Dim webBrowser1 As WebBrowser = CType(tabControl1.TabPages(tabControl1.SelectedIndex).Controls(0), WebBrowser)
            If bCombo Then
                urlAddress = DDL_WEBSITES.ComboBox.SelectedValue.ToString
            ElseIf (Not bCombo) Then
                urlAddress = TSTXT_ADDRESS.Text
            End If
            webBrowser1.Navigate(urlAddress)
            ' The caption shows the raw address until browser_Navigated replaces it with the page
            ' title.
            tabControl1.TabPages(tabControl1.SelectedIndex).Text = urlAddress
            TSTXT_ADDRESS.Focus()

        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub

    Private Sub createNewTP()
        Try
            Dim newTabPage As New TabPage
            ' Numbering uses the current count plus one: with 2 tabs the new one is numbered 3,
            ' and after removals the numbers can repeat.
            newTabPage.Text = "صفحه " & CStr(tabControl1.TabCount + 1)
            Dim newBrowser As New WebBrowser
            newBrowser.Dock = DockStyle.Fill
            AddHandler newBrowser.Navigating, AddressOf Me.browser_Navigating
            AddHandler newBrowser.Navigated, AddressOf Me.browser_Navigated
            tabControl1.TabPages.Add(newTabPage)
            newTabPage.Controls.Add(newBrowser)
            ' The page is added before it is selected, so the last index is the new page.
            tabControl1.SelectedIndex = tabControl1.TabPages.Count - 1
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub
    Private Sub load_urls()
        Dim db As New db(curDB)
        Dim sSQL As String = ""
        Dim ds_urls As DataSet = Nothing
        ' Only rows with URL_STATUS '1' are listed, in URL_ORDER; the combo shows URL_DESC and
        ' uses URL_ADDRESS as the value.
        sSQL &= " SELECT * FROM T_URLS WHERE URL_STATUS = '1' "
        sSQL &= " ORDER BY URL_ORDER "
        Try
            ds_urls = db.FillDataset(sSQL, "")
            ' An empty result leaves the combo unbound and shows a message box.
            If ds_urls.Tables(0).Rows.Count > 0 Then
                DDL_WEBSITES.ComboBox.DataSource = ds_urls.Tables(0).DefaultView
                DDL_WEBSITES.ComboBox.DisplayMember = "URL_DESC"
                DDL_WEBSITES.ComboBox.ValueMember = "URL_ADDRESS"
            Else
                MessageBox.Show("DR is empty")
            End If

        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub
    Private Sub ucBrowser1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
    End Sub

    Private Sub TSTXT_ADDRESS_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TSTXT_ADDRESS.KeyDown
        If e.KeyCode = Keys.Enter Then
            navigateToURL()
        End If
    End Sub

    Private Sub TSB_NEWTP_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_NEWTP.Click
        createNewTP()
    End Sub

    Private Sub TSB_TP_REMOVE_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_TP_REMOVE.Click
        ' The last remaining tab is never removed, so the toolbar's lookups of the selected tab's
        ' browser still find a page.
        If tabControl1.TabPages.Count = 1 Then
            Exit Sub
        End If
        Try
            Dim tp As TabPage = tabControl1.TabPages(tabControl1.SelectedIndex)
            tabControl1.TabPages.Remove(tp)
            ' Disposing the removed page also releases the browser it contains.
            tp.Dispose()
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub

    Private Sub TSB_FORWARD_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_FORWARD.Click
        Try
            ' Like the other toolbar handlers, this one assumes the browser is the selected page's
            ' first control; a failure goes to displayExp.
            Dim webBrowser As WebBrowser = CType(tabControl1.TabPages(tabControl1.SelectedIndex).Controls(0), WebBrowser)
            webBrowser.GoForward()
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub

    Private Sub TSB_BACK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_BACK.Click
        Try
            Dim webBrowser As WebBrowser = CType(tabControl1.TabPages(tabControl1.SelectedIndex).Controls(0), WebBrowser)
            webBrowser.GoBack()
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub

    Private Sub TSB_REFRESH_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_REFRESH.Click
        Try
            Dim webBrowser As WebBrowser = CType(tabControl1.TabPages(tabControl1.SelectedIndex).Controls(0), WebBrowser)
            webBrowser.Refresh()
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub

    Private Sub TSB_STOP_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_STOP.Click
        Try
            Dim webBrowser As WebBrowser = CType(tabControl1.TabPages(tabControl1.SelectedIndex).Controls(0), WebBrowser)
            webBrowser.Stop()
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub

    Private Sub TSB_GOHOME_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_GOHOME.Click
        Try
            Dim webBrowser As WebBrowser = CType(tabControl1.TabPages(tabControl1.SelectedIndex).Controls(0), WebBrowser)
            webBrowser.GoHome()
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub

    Private Sub TSB_GO_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_GO.Click
        navigateToURL()
    End Sub

    Private Sub TSB_GOSEARCH_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_GOSEARCH.Click
        Try
            Dim webBrowser As WebBrowser = CType(tabControl1.TabPages(tabControl1.SelectedIndex).Controls(0), WebBrowser)
            webBrowser.GoSearch()
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub

    Private Sub DDL_WEBSITES_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DDL_WEBSITES.SelectedIndexChanged
        Try
            'check system keyword
            Dim st_url As String = Mid(DDL_WEBSITES.ComboBox.SelectedValue.ToString, 1, 6)
            If st_url <> "System" Then
                navigateToURL(True)
            End If
        Catch ex As Exception
            displayExp(ex)
        End Try
    End Sub
    Private Sub displayExp(ByVal exError As Exception)

        ' In production, exceptions are swallowed without any message; otherwise the message,
        ' source and stack trace are joined with blank lines and shown.
        If Not bProduction Then
            Dim msgExp As String = ""
            msgExp &= exError.Message & vbNewLine & vbNewLine
            msgExp &= exError.Source & vbNewLine & vbNewLine
            msgExp &= exError.StackTrace

            sbModule.displayError(msgExp, "")
        End If

    End Sub
End Class
