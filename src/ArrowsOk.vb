' Runs a license dialog: at construction it shows the value from hdv.GetVolumeSerial("C") as the
' licensee text and validates the stored key from _settings against LICENSE_PARAMETERS.
' UpdateLicenseInfo then locks the key-entry controls when the license's product info matches a
' checksum of that value. A key typed into _keyText goes through OnCustomLicenseChecking, which on
' success saves it into _settings and reruns UpdateLicenseInfo. The _canok flag, settled during
' construction, decides at Load whether the form opens on the second tab with exit disabled. Link
' handlers open a browser only when a network is available.
Imports System.Windows.Forms
Imports myVB.Licensing
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports Microsoft.Win32


Public Class ArrowsOk


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _licensedToText.Text = hdv.GetVolumeSerial("C")

        ' Read the license key from the stored settings.
        _license = _licenseProvider.ValidateLicenseKey( _
            LICENSE_PARAMETERS, _settings.sLicenseKey)

        ' Update the license info fields.
        Me.UpdateLicenseInfo()
    End Sub 'New

    ' Section: variables & fields
    ' ---------------------------

    ' This validates our licenses.
    Private _licenseProvider As New EncryptedLicenseProvider()

    Private _settings As New clsSETTINGS("", 1)

    ' Used to track licensing info.
    Private _license As EncryptedLicense
    Private hdv As New GetVolum
    ''' <summary>
    ''' Set to True only by the licensed branch of UpdateLicenseInfo, and read once by
    ''' ArrowsOk_Load, so a key accepted after the form has loaded does not switch tabs.
    ''' </summary>
    Private _canok As Boolean = False

    Private evalMon As New EvaluationMonitor("")

    Private Sub UpdateLicenseInfo()
        ' Given an EncryptedLicense instance, update the other
        ' settings accordingly.
        Dim licensedTo As String = "غير مرخّص"
        Dim numProcs As Integer = 0

        If (Not _license Is Nothing) Then
            ' The volume value is read again here rather than taken from _licensedToText, so the
            ' license passes only when GetVolumeSerial returns the value the checksum was built
            ' from.
            If (Me.ValidLicense(_license, hdv.GetVolumeSerial("C"))) Then
                licensedTo = _settings.sLicensedTo
                ' ValidLicense has already required at least two characters of ProductInfo, which
                ' the Substring(0, 2) in NumProcessors needs.
                numProcs = Me.NumProcessors(_license)

                ' The package is properly licensed, so disable the controls 
                ' which take custom license keys.
                Me.btnEnterLicense.Enabled = False
                Me._keyText.Enabled = False
                Me.lnkRegister.Enabled = False
                Me.btnExit.Text = "الدخول الى البرنامج"
                _canok = True
            Else
                ' If the software isn't licensed, update those fields accordingly.
                licensedTo = "هذه النسخه من البرنامج غير مرخصه الرجاء دفع قيمة البرنامج و الحصول على ترخيص"
                ' On failure the message is shown and the key controls stay enabled so another key
                ' can be tried.
                MsgBox(licensedTo)
            End If
        End If
    End Sub 'UpdateLicenseInfo
    ''' <summary>
    ''' ProductInfo is split by position: NumProcessors reads characters 0 and 1 as a number, while
    ''' everything from index 1 on must equal the checksum of licensedTo. For ProductInfo "05XYZ"
    ''' the compared part is "5XYZ". Fewer than two characters is rejected outright.
    ''' </summary>
    Private Function ValidLicense( _
        ByVal license As EncryptedLicense, ByVal licensedTo As String) As Boolean
        ' Many of the validation operations are similar, so 
        ' here's where we accommodate them.
        If (license.ProductInfo.Length < 2) Then
            Return False
        End If 'If

        Return (license.ProductInfo.Substring(1) = _
            EncryptedLicense.Checksum(licensedTo))
    End Function 'ValidLicense

    Private Function NumProcessors( _
        ByVal license As EncryptedLicense) As Integer
        Dim num As String = license.ProductInfo.Substring(0, 2)
        Try
            ' Non-numeric text such as "A5" makes Convert.ToInt32 throw, and the Catch turns that
            ' into 0, while "05" gives 5.
            Return Convert.ToInt32(num)
        Catch
            Return 0
        End Try
    End Function 'NumProcessors

    ''' <summary>
    ''' XML parameters passed with the stored key to ValidateLicenseKey in the constructor. The key
    ''' typed in OnCustomLicenseChecking is validated with the one-argument overload instead.
    ''' </summary>
    Private Const LICENSE_PARAMETERS As String = _
        "<LicenseParameters>" + _
          "<RSAKeyValue>" + _
            "<Modulus>6RfviYBrn2eYw9ziZ/Cu0N6ypWJPhfeNUqD2+bbGadKZ0PhgJk5qGM4MA8zAzAFANShBMC59zLKjqWgzNFkjsfjNzxvV9SMS7pc9M0D0rhHkuNbZvxF3LDCdk0Ljswqi7rHbm6o654V5T7EpRN4hlg1OxqFskq0gxOZ9b9T8H8M=</Modulus>" + _
            "<Exponent>AQAB</Exponent>" + _
          "</RSAKeyValue>" + _
          "<DesignSignature>uRPZmsh5dL4+lFglgQUTgkmOcsJEIg8yvpVpLOr4/NCOWUAcsjgdD6f6Nooyum3/IFsPKmOvPVSl/jGBHYbTnNEsj+WnvBGyp7lZUdN5FqGcOL1AE5z2zHVGfcc2jiDKTZzW0TvjKlV8FZr6pQGlYK+mtQy7zRJDKNDJzwOnPKg=</DesignSignature>" + _
          "<RuntimeSignature>KTCvBCIJsEoRNlGI76yrl8A3X/RNxAR8ILBG+W2l7WBm+uC5TYwMTgy0+WkQ8cJNIItDuX5sM0MiiMzczluIbisCEwMPZx9s6VjmHH6GCrm0BVY1HEEoKnu0YbWPtH3vXY8fdxsuk6Khiwx8cHM7Yy7s6UH6v368mSnSbKRWhK0=</RuntimeSignature>" + _
          "<KeyStrength>15</KeyStrength>" + _
          "<ChecksumProductInfo>True</ChecksumProductInfo>" + _
        "</LicenseParameters>"


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub

    Private Sub btnEnterLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterLicense.Click
        Me.OnCustomLicenseChecking()
    End Sub

    Private Sub OnCustomLicenseChecking()
        ' This lets users type in their own license key into 
        ' the text box, and uses that information to update
        ' the current license.

        ' Check and confirm the license key.
        Dim license As EncryptedLicense = _
            _licenseProvider.ValidateLicenseKey(Me._keyText.Text)
        If (license Is Nothing) Then
            MessageBox.Show("المفتاح غير صحيح او لم يتم ترخيصه لهدا المستخدم", _
            "مفتاح غير صحيح", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Error, _
            MessageBoxDefaultButton.Button1, _
            MessageBoxOptions.RtlReading)
        Else

            ' Checked against the text box, which the constructor filled with the volume value, so
            ' the key must carry that value's checksum.
            If (Me.ValidLicense(license, Me._licensedToText.Text)) Then
                _license = license

                ' Every settings field is overwritten, including the counter reset to 1 and both
                ' date fields set to today, before updateSETTINGS persists them.
                _settings.sSettings_id = 1
                _settings.sLicensedTo = Me._licensedToText.Text
                _settings.sLicenseKey = license.LicenseKey
                _settings.sAPP_HIJRI_ADJUST = 0
                _settings.sAPP_PRODNAME = ""
                _settings.sAPP_USERNAME = ""
                _settings.sFDU = Now.Date
                _settings.sLDU = Now.Date
                _settings.sUCNT = 1

                _settings.updateSETTINGS()
                ' errorMsg is the only failure signal checked, and _license has already been
                ' replaced whether or not the save succeeded.
                If Not String.IsNullOrEmpty(_settings.errorMsg) Then MsgBox(_settings.errorMsg)

                ' Reruns the licensed branch to disable key entry. The tab switch in ArrowsOk_Load
                ' is not repeated.
                Me.UpdateLicenseInfo()

            End If
        End If
    End Sub


    Private Sub ArrowsOk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String = ""

        s = s & "شكراَ للأستخدامكم برنامج المحفظه الشخصيه للأسهم السعوديه، بأمكانكم استخدام البرنامج لمدة 10 أيام" & vbNewLine
        s = s & "بأمكانكم شراء البرنامج بسعر 95 ريال سعودي فقط" & vbNewLine
        s = s & "يوزع جزء من أرباح هذا المشروع للجمعيات و الأعمال الخيريه" & vbNewLine

        Me.txtMsg.Text = s
        setTTReg()

        ' _canok was already settled by UpdateLicenseInfo in the constructor, which runs before
        ' Load.
        If _canok Then
            Me.TabControl1.SelectedIndex = 1
            Me._keyText.Enabled = False
            Me.btnExit.Enabled = False
        End If

    End Sub

    Private Sub btnExitForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitForm.Click
        Me.Close()
    End Sub

    Private Sub lnkRegister_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRegister.LinkClicked

        Dim URL As String = Me.lnkRegister.Tag 'set the link
        Dim i As System.Diagnostics.ProcessStartInfo
        ' Check if the computer is connected to the Internet
        If Not My.Computer.Network.IsAvailable Then
            MsgBox("ألرجاء الأتصال بشبكة الأنترنت و ثم أعادة المحاوله")
            Exit Sub
        End If

        ' When bProduction is True the Tag address is discarded for a fixed registration address.
        ' In either case the licensee text is appended as the userkey.
        If bProduction Then
            URL = "http://www.syvovex.com/regusers/fregusers.aspx?userkey="
        End If
        URL = URL & Me._licensedToText.Text ' userkey
        i = New System.Diagnostics.ProcessStartInfo
        With i
            ' Launches iexplore directly with -new, and Process.Start throws if that executable
            ' cannot be found.
            .FileName = "iexplore"
            .Arguments = "-new " & URL
        End With
        Process.Start(i)

    End Sub

    Private Sub lnkSyvoVex_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSyvoVex.LinkClicked
        Me.goToURL(Me.lnkSyvoVex.Tag)
    End Sub
    ''' <summary>
    ''' Uses the same network check and browser launch as lnkRegister_LinkClicked, but without
    ''' appending any user value.
    ''' </summary>
    Private Sub goToURL(ByVal sURL As String)
        Dim i As System.Diagnostics.ProcessStartInfo
        ' Check if the computer is connected to the Internet
        If Not My.Computer.Network.IsAvailable Then
            MsgBox("ألرجاء الأتصال بشبكة الأنترنت و ثم أعادة المحاوله")
            Exit Sub
        End If

        i = New System.Diagnostics.ProcessStartInfo
        With i
            .FileName = "iexplore"
            .Arguments = "-new " & sURL
        End With
        Process.Start(i)

    End Sub

    Private Sub setTTReg()
        ' RemoveAll clears any earlier tooltips first. Delays are in milliseconds, so each balloon
        ' appears after a half-second hover and stays up for 10 seconds.
        Me.TTReg.RemoveAll()

        Me.TTReg.AutoPopDelay = 10000
        Me.TTReg.InitialDelay = 500
        Me.TTReg.ReshowDelay = 1000
        Me.TTReg.ShowAlways = True
        Me.TTReg.UseAnimation = True
        Me.TTReg.UseFading = True
        Me.TTReg.ToolTipIcon = ToolTipIcon.Info
        Me.TTReg.IsBalloon = True
        Me.TTReg.BackColor = Color.FromArgb(186, 255, 153)
        Me.TTReg.SetToolTip(Me.lnkRegister, "تسجيل النسخه و بيانات الإيداع في موقع نجمة الشمال")
        Me.TTReg.SetToolTip(Me._keyText, "أدخل رقم الترخيص الذى سوف تحصل عليه بعد التسجيل")
    End Sub
End Class
