' Stand-in for the myVB.Licensing library (encrypted licence keys and the trial monitor), which
' can't be had here. It refuses every key: no key, setting or date passes the licence check.
' EvaluationMonitor keeps the first and last day of use in Arrows.eval beside the program.
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.myVB.Licensing

    Public Class EncryptedLicense
        Public Property ProductInfo As String = ""
        Public Property LicenseKey As String = ""

        Public Shared Function Checksum(ByVal text As String) As String
            Using sha As SHA1 = SHA1.Create()
                Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(If(text, "")))).Replace("-", "").Substring(0, 8)
            End Using
        End Function
    End Class

    Public Class EncryptedLicenseProvider
        ''' <summary>Refuses every key, as a licence server that can't be reached does.</summary>
        Public Function ValidateLicenseKey(ByVal parameters As String, ByVal key As String) As EncryptedLicense
            Return Nothing
        End Function

        Public Function ValidateLicenseKey(ByVal key As String) As EncryptedLicense
            Return Nothing
        End Function
    End Class

    Public Class EvaluationMonitor
        Private ReadOnly firstUse As Date
        Private ReadOnly lastUse As Date

        Public Sub New(ByVal productId As String)
            Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Arrows.eval")
            firstUse = Date.Today
            lastUse = Date.Today
            If IO.File.Exists(file) Then
                Dim lines() As String = IO.File.ReadAllLines(file)
                firstUse = Date.ParseExact(lines(0), "yyyy-MM-dd", CultureInfo.InvariantCulture)
                lastUse = Date.ParseExact(lines(1), "yyyy-MM-dd", CultureInfo.InvariantCulture)
            End If
            Dim latest As Date = If(Date.Today > lastUse, Date.Today, lastUse)
            IO.File.WriteAllLines(file, {firstUse.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture), latest.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)})
        End Sub

        ''' <summary>Days since the first recorded use, 1 on that day.</summary>
        Public ReadOnly Property DaysInUse As Integer
            Get
                Return CInt((Date.Today - firstUse).TotalDays) + 1
            End Get
        End Property

        ''' <summary>True when today is earlier than the last recorded use (clock turned back).</summary>
        Public ReadOnly Property Invalid As Boolean
            Get
                Return Date.Today < lastUse
            End Get
        End Property
    End Class

End Namespace
