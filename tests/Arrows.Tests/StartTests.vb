''' <summary>The start: the licence check, the trial message, the main window and its screens.</summary>
Public Class StartTests
    ''' <summary>
    ''' Starts the main window through its real licence check: the activation dialog is closed with
    ''' its continue button and the trial message with OK, then each screen opens in pnlMain.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTrialDayAndEveryScreenOpens()
        UI.Run(Sub()
                   Dim activated As Boolean = False
                   UI.Handlers(GetType(ArrowsOk)) = Sub(f)
                                                        activated = True
                                                        CType(f, ArrowsOk).btnExit.PerformClick()
                                                    End Sub
                   Dim main As New frmArrows
                   Assert.True(activated)
                   Assert.Contains("اليوم 1 من 10 للمده التجريبيه", UI.Messages)
                   main.Show()
                   UI.Pump()
                   Assert.IsType(Of ucSAMain)(main.pnlMain.Controls(0))
                   Dim screens() As Type = {GetType(ucSAMain), GetType(ucLoadStocks), GetType(ucHistory),
                                            GetType(ucInvest), GetType(ucBrowser1), GetType(ucAccounts)}
                   For i As Integer = 1 To 6
                       main.updateMain(i)
                       UI.Pump()
                       Assert.IsType(screens(i - 1), main.pnlMain.Controls(0))
                   Next
                   ' The history screen says that an empty database holds no prices; nothing else is shown.
                   Assert.Equal(2, UI.Messages.Count)
                   Assert.StartsWith("لا يوجد بيانات للأسعار في هذا التاريخ", UI.Messages(1))
               End Sub)
    End Sub
End Class
