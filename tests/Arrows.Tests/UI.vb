Imports System.IO
Imports System.Threading

''' <summary>
''' Runs a test on its own thread, against its own new copy of the database, and answers the modal
''' dialogs that open meanwhile as a user would: a message box with the next queued answer (OK
''' when none is queued), a form with the handler the test gave for its type.
''' </summary>
Public Class UI
    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared ReadOnly Answers As New Queue(Of DialogResult)
    Public Shared ReadOnly Handlers As New Dictionary(Of Type, Action(Of Form))
    Private Shared ReadOnly handled As New HashSet(Of Form)
    Private Shared handlerFailure As Exception

    Public Shared Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Messages.Clear() : Answers.Clear() : Handlers.Clear() : handled.Clear() : handlerFailure = Nothing
        Dim dir As String = Path.Combine(Path.GetTempPath(), "arrows-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SAARROWS.sql"), Path.Combine(dir, "SAARROWS.sql"))
        sbModule.curDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "SAARROWS.SAD") & ";Jet OLEDB:Database Password=x"
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
                                AddHandler timer.Tick, AddressOf Answer
                                timer.Start()
                                Try
                                    Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                timer.Stop()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    f.Dispose()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromSeconds(60)) Then
            Dim open As String = String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name))
            t.Abort()
            Throw New TimeoutException("The test did not finish; open: " & open & "; messages: " & String.Join(" | ", Messages))
        End If
        If handlerFailure IsNot Nothing Then failure = handlerFailure
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    Private Shared Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse handled.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                handled.Add(f)
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                Dim wanted As DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                For Each b As Button In CType(f.GetType().GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Button())
                    If b IsNot Nothing AndAlso b.Text.Replace("&", "") = wanted.ToString() Then b.PerformClick() : Exit For
                Next
            ElseIf Handlers.ContainsKey(f.GetType()) Then
                handled.Add(f)
                ' Run outside the tick, so that the timer goes on answering the dialogs it opens.
                Dim handler As Action(Of Form) = Handlers(f.GetType())
                f.BeginInvoke(Sub()
                                  Try
                                      handler(f)
                                  Catch ex As Exception
                                      handlerFailure = ex
                                      f.Close()
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The main window through its real licence check: the activation dialog is left with its
    ''' continue button and the trial message with OK.
    ''' </summary>
    Public Shared Function Main() As frmArrows
        Handlers(GetType(ArrowsOk)) = Sub(f) CType(f, ArrowsOk).btnExit.PerformClick()
        Dim frm As New frmArrows
        frm.Show()
        Pump()
        Messages.Clear()
        Return frm
    End Function

    ''' <summary>Opens screen n of the main window (updateMain) and returns it.</summary>
    Public Shared Function Screen(Of T As Control)(ByVal frm As frmArrows, ByVal n As Integer) As T
        frm.updateMain(n)
        Pump()
        Return CType(frm.pnlMain.Controls(0), T)
    End Function

    ''' <summary>Answers the next open or save dialog: types the path and presses its open/save button.</summary>
    Public Shared Sub ChooseFile(ByVal path As String)
        Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Handlers(GetType(CommonDialog).GetNestedType("DialogForm", Hidden)) =
            Sub(f)
                Dim dialog As Object = f.GetType().GetField("owner", Hidden).GetValue(f)
                CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = path
                CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick()
            End Sub
    End Sub

    ''' <summary>
    ''' Adds accounts on the account form that the accounts screen opens (TSB_ACCOUNTS), each given
    ''' as {type, account number, opening balance}, and returns the accounts screen.
    ''' </summary>
    Public Shared Function AddAccounts(ByVal frm As frmArrows, ByVal ParamArray accounts()() As String) As ucAccounts
        Dim uc As ucAccounts = Screen(Of ucAccounts)(frm, 6)
        Handlers(GetType(frmACC_ADD)) =
            Sub(f)
                Dim a As frmACC_ADD = CType(f, frmACC_ADD)
                For Each account As String() In accounts
                    Ctl(Of ToolStripItem)(a, "TS_ADDRECORD").PerformClick()
                    a.DDL_ACC_TYPE.SelectedValue = account(0)
                    a.txt_ACC_NUM.Text = account(1)
                    a.TXT_BALANCE.Text = account(2)
                    Ctl(Of ToolStripItem)(a, "TS_SAVERECORD").PerformClick()
                Next
                a.TS_EXITWIN.PerformClick()
            End Sub
        uc.TSB_ACCOUNTS.PerformClick()
        Pump()
        Return uc
    End Function

    ''' <summary>A control or tool strip item of a form that the designer keeps private, by name.</summary>
    Public Shared Function Ctl(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return CType(owner.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(owner), T)
    End Function

    Public Shared ReadOnly Page As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "market.htm")
    Private Shared site As Thread

    ''' <summary>Starts the stand-in exchange site once, on loopback, and points http_proxy at it.</summary>
    Public Shared Sub StartSite()
        If site IsNot Nothing Then Return
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        site = New Thread(Sub() MarketSite.Program.Serve(port, Page)) With {.IsBackground = True}
        site.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        Thread.Sleep(300)
    End Sub

    ''' <summary>Loads the day's prices of the sample page on the load screen (btnLoad).</summary>
    Public Shared Sub LoadPrices(ByVal frm As frmArrows)
        StartSite()
        Screen(Of ucLoadStocks)(frm, 2).btnLoad.PerformClick()
    End Sub

    ''' <summary>Clicks a row of a list as a user does: it becomes the only selected row, then Click.</summary>
    Public Shared Sub ClickRow(ByVal lv As ListView, ByVal index As Integer)
        For Each item As ListViewItem In lv.Items
            item.Selected = (item.Index = index)
        Next
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lv, {EventArgs.Empty})
        Pump()
    End Sub

    ''' <summary>Whether a list is still between BeginUpdate and EndUpdate, so that it does not repaint.</summary>
    Public Shared Function Updating(ByVal lv As ListView) As Boolean
        Return CBool(GetType(ListView).GetField("updating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(lv))
    End Function

    ''' <summary>One value read back through the program's own database class.</summary>
    Public Shared Function Scalar(ByVal sql As String) As Object
        Return New db(sbModule.curDB).ExecuteDataScalar(sql)
    End Function

    ''' <summary>Lets the form's queued events run.</summary>
    Public Shared Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub
End Class
