' Shows a web browser next to a list of links read from the T_URLS table. On load, the rows whose
' URL_STATUS is '1' are bound to the list in URL_ORDER order, and the browser opens a fixed home
' page. Double-clicking a list entry navigates to that row's URL_ADDRESS. The browser's Navigating
' and Navigated events set and then clear a message in the parent form's status label.
#Region " Options "

Option Explicit On
Option Strict On

#End Region

Public Class ucBrowser

    Private frmParent As frmArrows = New frmArrows

#Region " Enums "

    Private Enum URLS
        URL_SEQ = 0
        URL_DESC = 1
        URL_ADDRESS = 2
        URL_FAVORITE = 3
        URL_ORDER = 4
        URL_STATUS = 5
        URL_COMMENT = 6
    End Enum

#End Region

#Region " Form Events "

    Private Sub ucBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The cast throws unless the control sits on a frmArrows. It must run before any
        ' navigation event writes to TS_LBL_MSG.
        frmParent = CType(Me.ParentForm, frmArrows)
        load_urls()
        setupBrowser()
    End Sub

#End Region

#Region " Navigation "

    Private Sub setupBrowser()
        WEB_BROWSER.AllowNavigation = True
        WEB_BROWSER.IsWebBrowserContextMenuEnabled = True
        WEB_BROWSER.WebBrowserShortcutsEnabled = True
        navigate("http://www.homesite.example")
    End Sub

    Private Sub load_urls()
        Dim oDB As New db(sbModule.curDB)
        Dim DS_Urls As DataSet
        Dim sSql As String = ""
        DS_Urls = Nothing

        sSql += " SELECT * FROM T_URLS WHERE URL_STATUS = '1' "
        sSql += " ORDER BY URL_ORDER "

        Try
            DS_Urls = oDB.FillDataset(sSql, "")
            ' An empty result leaves the list unbound and shows a message. Otherwise the first row
            ' by URL_ORDER is selected.
            If DS_Urls.Tables(0).Rows.Count > 0 Then
                LB_URLS.DataSource = DS_Urls.Tables(0).DefaultView
                LB_URLS.DisplayMember = "URL_DESC"
                LB_URLS.ValueMember = "URL_ADDRESS"
                LB_URLS.SelectedIndex = 0
            Else
                MessageBox.Show("DR is empty")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub LB_URLS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB_URLS.DoubleClick
        Try
            ' Because ValueMember is URL_ADDRESS, SelectedValue holds the address. With nothing
            ' selected, ToString throws and the empty Catch ignores the click.
            Dim sAddress As String = LB_URLS.SelectedValue.ToString
            navigate(sAddress)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub navigate(ByVal sURL As String)
        Try
            ' Shows the requested address before navigation starts.
            Me.txt_msg.Text = sURL
            WEB_BROWSER.Navigate(sURL)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub WEB_BROWSER_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WEB_BROWSER.Navigated
        frmParent.TS_LBL_MSG.Text = String.Empty
    End Sub

    Private Sub WEB_BROWSER_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WEB_BROWSER.Navigating
        frmParent.TS_LBL_MSG.Text = "يتم تحميل الصفحه المطلوبه..."
    End Sub

#End Region

End Class
