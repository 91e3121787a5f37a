''' <summary>
''' Main window that decides at startup whether the program may run, then hosts its views. The
''' constructor validates the stored license key and shows the ArrowsOk dialog if there is none,
''' then tries again. With no license it allows an evaluation period of up to 10 days. With a
''' license it requires the product info to match a checksum of drive C's volume serial. After
''' startup, toolbar clicks call updateMain, which swaps docked user controls in pnlMain or opens
''' modal dialogs. The thread culture is en-US while the form is open and is restored when it
''' closes.
''' </summary>
Public Class frmArrows
    Private _licenseProvider As EncryptedLicenseProvider = New EncryptedLicenseProvider
    Private _settings As clsSETTINGS = New clsSETTINGS("", 1)
    Private _license As EncryptedLicense


    ''' <summary>
    ''' Supplies the drive C volume serial that the license must be bound to.
    ''' </summary>
    Dim hdv As New GetVolum
    Dim evalMon As New EvaluationMonitor("")

    ''' <summary>
    ''' XML holding an RSA public key and signatures; every ValidateLicenseKey call in this form
    ''' uses it.
    ''' </summary>
    Const LICENSE_PARAMETERS As String = "<LicenseParameters><RSAKeyValue><Modulus>6RfviYBrn2eYw9ziZ/Cu0N6ypWJPhfeNUqD2+bbGadKZ0PhgJk5qGM4MA8zAzAFANShBMC59zLKjqWgzNFkjsfjNzxvV9SMS7pc9M0D0rhHkuNbZvxF3LDCdk0Ljswqi7rHbm6o654V5T7EpRN4hlg1OxqFskq0gxOZ9b9T8H8M=</Modulus><Exponent>AQAB</Exponent></RSAKeyValue><DesignSignature>uRPZmsh5dL4+lFglgQUTgkmOcsJEIg8yvpVpLOr4/NCOWUAcsjgdD6f6Nooyum3/IFsPKmOvPVSl/jGBHYbTnNEsj+WnvBGyp7lZUdN5FqGcOL1AE5z2zHVGfcc2jiDKTZzW0TvjKlV8FZr6pQGlYK+mtQy7zRJDKNDJzwOnPKg=</DesignSignature><RuntimeSignature>KTCvBCIJsEoRNlGI76yrl8A3X/RNxAR8ILBG+W2l7WBm+uC5TYwMTgy0+WkQ8cJNIItDuX5sM0MiiMzczluIbisCEwMPZx9s6VjmHH6GCrm0BVY1HEEoKnu0YbWPtH3vXY8fdxsuk6Khiwx8cHM7Yy7s6UH6v368mSnSbKRWhK0=</RuntimeSignature><KeyStrength>15</KeyStrength><ChecksumProductInfo>True</ChecksumProductInfo></LicenseParameters>"
    ''' <summary>
    ''' Captured while the field initializes, before Load switches to en-US, so FormClosed can put
    ''' the user's culture back.
    ''' </summary>
    Private ciCur As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Attempt to get license from license store
        Dim license As EncryptedLicense
        ' A result of Nothing means the stored key is missing or fails validation.
        license = _licenseProvider.ValidateLicenseKey(LICENSE_PARAMETERS, _settings.sLicenseKey)
        If license Is Nothing Then
            Dim frmA As New ArrowsOk
            frmA.ShowDialog()
            ' Settings are re-created after the dialog so the retry reads the key stored now, not
            ' the one loaded when the field initialized.
            _settings = New clsSETTINGS("", 1)
            license = _licenseProvider.ValidateLicenseKey(LICENSE_PARAMETERS, _settings.sLicenseKey)
        End If

        Dim _eval As EvaluationMonitor
        If license Is Nothing Then
            _eval = New EvaluationMonitor("")
            ' Day 10 still runs and day 11 ends the program. An Invalid evaluation state also ends
            ' it, whatever the day count.
            If _eval.DaysInUse > 10 Or _eval.Invalid Then
                Dim ss As String = ""
                ss += "لقد أنتهت المده التجريبيه للبرنامج" + ControlChars.NewLine + ControlChars.NewLine
                ss += "شكراَ للأستخدامكم برنامج المحفظه الشخصيه للأسهم السعوديه" + ControlChars.NewLine
                ss += "بأمكانكم شراء البرنامج بسعر 95 ريال سعودي فقط" + ControlChars.NewLine + ControlChars.NewLine
                ss += "يوزع جزء من أرباح هذا المشروع للجمعيات و الأعمال الخيريه" + ControlChars.NewLine
                ' End stops the process inside the constructor, so the main window never appears.
                MessageBox.Show(ss, "أنهت أيام الأستخدام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                End
            Else
                ' Reports the current trial day out of 10 on each start.
                MessageBox.Show(String.Format("اليوم {0} من 10 للمده التجريبيه", _eval.DaysInUse))
            End If
        Else
            ' ProductInfo must have at least 2 characters, one leading character followed by the
            ' checksum. Anything shorter exits without a message.
            If license.ProductInfo.Length < 2 Then
                End
            End If
            ' Ties the license to this machine's C volume serial. A key issued for another serial
            ' exits here.
            If Not ValidLicense(license, hdv.GetVolumeSerial("C")) Then
                MsgBox("هذه النسخه من البرنامج غير مرخصه الرجاء دفع قيمة البرنامج و الحصول على ترخيص")
                End
            End If
        End If

    End Sub

    Private Function ValidLicense(ByVal license As EncryptedLicense, ByVal licensedTo As String) As Boolean
        If license.ProductInfo.Length < 2 Then
            Return False
        End If
        ' The first character is dropped and the rest is compared with Checksum(licensedTo). For
        ' example, a ProductInfo of "A" followed by the checksum leaves just the checksum to
        ' compare.
        Dim productinfoWithoutCheckSum As String = license.ProductInfo.Substring(1)
        Return productinfoWithoutCheckSum = EncryptedLicense.Checksum(licensedTo)
    End Function

    <STAThread()> _
    Public Shared Sub Main()
        ' The constructor's license checks run before the message loop starts. An End there exits
        ' before any window shows.
        Application.Run(New frmArrows)
    End Sub
    Private Sub frmArrows_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The culture is switched before updateMain(1), so the home view is created under en-US
        ' formatting.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        updateMain(1)
    End Sub
    Private Sub frmArrows_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Threading.Thread.CurrentThread.CurrentCulture = ciCur
    End Sub
    ''' <summary>
    ''' Options 1–6 replace the panel's view with a new docked control. Options 7 and 8 show a modal
    ''' dialog and dispose it when it closes. Option 9 and any other value do nothing. SuspendLayout
    ''' and ResumeLayout batch the layout work.
    ''' </summary>
    Public Sub updateMain(ByVal iOption As Integer)
        Me.SuspendLayout()

        Select Case iOption
            Case Is = 1
                Dim uc As New ucSAMain
                ' Clearing first leaves only the new view in the panel.
                pnlMain.Controls.Clear()
                pnlMain.Controls.Add(uc)
                ' Fill docking sizes the view to the whole panel.
                uc.Dock = DockStyle.Fill
            Case Is = 2
                Dim uc As New ucLoadStocks
                pnlMain.Controls.Clear()
                pnlMain.Controls.Add(uc)
                uc.Dock = DockStyle.Fill
            Case Is = 3
                Dim uc As New ucHistory
                pnlMain.Controls.Clear()
                pnlMain.Controls.Add(uc)
                uc.Dock = DockStyle.Fill
            Case Is = 4
                Dim uc As New ucInvest
                pnlMain.Controls.Clear()
                pnlMain.Controls.Add(uc)
                uc.Dock = DockStyle.Fill
            Case Is = 5
                Dim uc As New ucBrowser1
                pnlMain.Controls.Clear()
                pnlMain.Controls.Add(uc)
                uc.Dock = DockStyle.Fill
            Case Is = 6
                Dim uc As New ucAccounts
                pnlMain.Controls.Clear()
                pnlMain.Controls.Add(uc)
                uc.Dock = DockStyle.Fill
            Case Is = 7
                Dim uc As New frmCategory
                uc.ShowDialog()
                uc.Dispose()
            Case Is = 8
                Dim uc As New ArrowsOk
                uc.ShowDialog()
                uc.Dispose()
            Case Is = 9
        End Select
        Me.ResumeLayout()
    End Sub
    Private Sub TSB_LOAD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_LOAD.Click
        Call updateMain(2)
    End Sub
    Private Sub TSB_HOME_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_HOME.Click
        Call updateMain(1)
    End Sub
    Private Sub TSB_PRICE_HIST_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_PRICE_HIST.Click
        Call updateMain(3)
    End Sub
    Private Sub TSB_ACCOUNTS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_ACCOUNTS.Click
        ' This button opens ucInvest (option 4), while TSP_ACCOUNTS opens ucAccounts (option 6).
        Call updateMain(4)
    End Sub
    Private Sub TSB_BROWSER_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_BROWSER.Click
        Call updateMain(5)
    End Sub
    Private Sub TSP_ACCOUNTS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSP_ACCOUNTS.Click
        Call updateMain(6)
    End Sub
    Private Sub TSP_CATEGORY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSP_CATEGORY.Click
        Call updateMain(7)
    End Sub
    Private Sub TSP_ABOUT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSP_ABOUT.Click
        Call updateMain(8)
    End Sub
    Private Sub TSP_EXITAPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSP_EXITAPP.Click
        End
    End Sub

End Class
