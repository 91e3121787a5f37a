' A user control that fills its parent and shows a right-to-left Arabic HTML page with the release
' date and version in an embedded browser. It can also open a data-deletion dialog. The page is
' built once, on Load, by fill_main, which reads the release details from a configuration object.
Option Strict On

Public Class ucSAMain
    Inherits System.Windows.Forms.UserControl

    Private WithEvents frmParent As frmArrows

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ucSAMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CType throws if the hosting form is of another type.
        frmParent = CType(ParentForm, frmArrows)
        pnlSAMain.Dock = DockStyle.Fill
        ' DocumentText loads the generated markup directly, without a file or URL.
        wb_main.DocumentText = fill_main()
    End Sub

    Private Sub btnDeleteData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteData.Click
        ' ShowDialog is modal, so the click handler waits here until the dialog closes.
        Dim frm As New FDeleteData()

        frm.ShowDialog()
    End Sub

    Private Function fill_main() As String
        Dim info As String = ""
        Dim ci As New System.Globalization.CultureInfo("ar-SA")
        Dim cArrows As New clsAPPCONFIG("", "1")

        ' Hard way: you have to define a HTML string and print everything 
        info += "<html dir=rtl>" & vbCrLf
        info += "<head>" & vbCrLf
        info += "<style type=text/css>" & vbCrLf
        info += ".heading {font-weight: bold; color: #B20411; font-family: verdana, arial;padding: 6px;}" & vbCrLf
        info += ".content {color: #FB1F51; font-family: verdana, arial; font-size: .8em;}" & vbCrLf
        info += "</style>" & vbCrLf
        info += "</head>" & vbCrLf
        ' Returning false from oncontextmenu suppresses the browser's right-click menu inside the
        ' page.
        info += "<body style=""padding: 5px; margin: 5px;"" oncontextmenu=""return false;"">" & vbCrLf
        info += "<br><br>"
        info += "<h2 style=""color: #7BA9BC; border-bottom: solid 1px #7BA9BC; border-top: solid 1px #7BA9BC; " & vbCrLf
        info += "width: 80%; font-size: 1.5em; padding-bottom: 10px; padding-top: 10px;"" > " & vbCrLf
        info += "المحفظه الشخصيه للأسهم السعوديه و الحسابات الأخرى</h2>" & vbCrLf
        info += "<br>"
        ' The release date is formatted through the shared helper with a day/month/year pattern.
        info = info & "<h4 style=""color: #7BA9BC; font-weight: bold; "">" & "تاريخ النسخه: " & cSAArrows.getArrowsDate(cArrows.sAPP_RELEASE_DT, "dd/MM/yyyy") & "</h4>" & vbCrLf
        info = info & "<h4 style=""color: #7BA9BC; font-weight: bold; "">" & "الأصدار رقم: " & cArrows.sAPP_RELEASE_VERSION & "</h4>" & vbCrLf
        info += "<h4 style=""color: #7BA9BC; font-weight: bold; font-size: .8em; "">" & vbCrLf
        info += "<a href=""http://www.portfolio-updates.example/"" target=_blank>لمعرفة آ خر تحديث زورو موقعنا على الأنترنت</a></h4>"
        info += "</body>" & vbCrLf
        info += "</html>" & vbCrLf

        cArrows = Nothing

        Return info
    End Function
End Class

''' <summary>
''' Values start at 1, so 0 matches no transaction kind.
''' </summary>
Public Enum eTrans
    Deposit = 1
    Witddraw = 2
    Transfer = 3
End Enum

Public Enum eStatus
    ''' <summary>
    ''' Values are explicit, so Close is 0 and Open is 1.
    ''' </summary>
    Open = 1
    Close = 0
End Enum

Public Enum eCurrency
    Dollar
    Riyal
End Enum
