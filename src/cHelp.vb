''' <summary>
''' Builds the Arabic, right-to-left HTML help pages for the stock buy and sell screens and returns
''' each page as one string for a caller to display. The two shared functions keep no state and
''' share nothing at run time. Each starts from an empty string and appends the same head, style
''' block and banner. It then appends a fixed run of heading-and-text sections and points its images
''' at the SAHelp folder under the application path.
''' </summary>
Public Class cHelp

    ''' <summary>
    ''' Returns the buy screen page. It has sections for choosing the account and the company, each
    ''' shown as a screenshot, then quantity, purchase price and commission rate, and ends with the
    ''' commission calculation image.
    ''' </summary>
    Public Shared Function buyHelp() As String

        Dim strPath As String
        Dim strHTML As String

        ' Every img src below is this folder plus a bare file name, put into the attribute
        ' unencoded, so the page shows its images only if those .gif files sit in that folder.
        strPath = ncUtils.App_Path() & "SAHelp\"

        strHTML = ""
        strHTML = strHTML & vbCrLf
        ' dir=rtl lays the whole page out right to left to suit the Arabic text.
        strHTML = strHTML & "<html dir=rtl>" & vbCrLf
        strHTML = strHTML & "<head>" & vbCrLf
        strHTML = strHTML & "<style type=text/css>" & vbCrLf
        strHTML = strHTML & ".heading {font-weight: bold; color: #B20411; font-family: verdana, arial;padding: 6px;}" & vbCrLf
        strHTML = strHTML & ".content {color: #FB1F51; font-family: verdana, arial; font-size: .8em;}" & vbCrLf
        strHTML = strHTML & "</style>" & vbCrLf
        strHTML = strHTML & "</head>" & vbCrLf
        ' Returning false from oncontextmenu suppresses the right-click menu in whatever browser
        ' control hosts the page.
        strHTML = strHTML & "<body style=""padding: 0px; margin: 0px;"" oncontextmenu=""return false;"">" & vbCrLf
        strHTML = strHTML & "<h1 style=""background-color: #DFFB7E; color: #00AD15; padding: 6px;padding-right: 15px; border-bottom: solid 5px #008110; border-top: solid 1px #008110;"">المساعده - شاشة شراء الأسهم</h1>" & vbCrLf
        strHTML = strHTML & "<br>" & vbCrLf

        ' Each section is a bold paragraph of class heading whose body sits in a span of class
        ' content, so the body takes the smaller font. Some closing tags are appended without
        ' vbCrLf, which only changes line breaks in the HTML source.
        strHTML = strHTML & "<p class=heading>أختار رقم الحساب<br><span class=content>" & vbCrLf
        strHTML = strHTML & "<img src=""" & strPath & "buyselectacc.gif"" alt=""أختار رقم الحساب""></img>" & vbCrLf
        strHTML = strHTML & "</span></p>"

        strHTML = strHTML & "<p class=heading>أختار الشركه<br><span class=content>" & vbCrLf
        strHTML = strHTML & "<img src=""" & strPath & "buyselectstock.gif"" alt=""أختار الشركه""></img>" & vbCrLf
        strHTML = strHTML & "</span></p>"

        strHTML = strHTML & "<p class=heading>الكميه<br><span class=content>" & vbCrLf
        strHTML = strHTML & "الكميه هي عدد الأسهم التي تم شرائها." & vbCrLf
        strHTML = strHTML & "</span></p>"

        strHTML = strHTML & "<p class=heading>سعر الشراء<br><span class=content>" & vbCrLf
        strHTML = strHTML & "سعر شراء السهم الواحد، قيمة السهم عند الشراء (سعر التكلفه)." & vbCrLf
        strHTML = strHTML & "</span></p>"

        strHTML = strHTML & "<p class=heading>نسبة العموله<br><span class=content>" & vbCrLf
        ' There is no vbCrLf here; the trailing space keeps this fragment's last word from joining
        ' the first word of the next one.
        strHTML = strHTML & "نسبة عمولة البنك، بأمكان المستخدم أختيار نسبة عمولة البنك التي تم ادخالها مسبقاً "
        strHTML = strHTML & "عندما تم أدخال بيانات الحساب أو بأمكان المستخدم ادخال نسبة جديده في هذه الخانه و سوف يتم " & vbCrLf
        strHTML = strHTML & "حساب مبلغ العموله عن طريق النسبه الجديده. <br>" & vbCrLf
        strHTML = strHTML & "أيضاً بأمكان المستخدم ادخال مبلغ النسبه مباشره في هذه الخانه و عندها سوف لن يقوم النظام " & vbCrLf
        strHTML = strHTML & "بحساب النسبه المؤيه بل سوف يحسب المبلغ الذي تم ادخاله." & vbCrLf
        strHTML = strHTML & "</span></p>" & vbCrLf
        ' This image is appended after the closing paragraph, so it renders outside the section
        ' and its heading and content styles.
        strHTML = strHTML & "<img src=""" & strPath & "rate_amt_calc.gif"" alt=""طريقة حساب العموله""></img>" & vbCrLf

        strHTML = strHTML & "</body>" & vbCrLf
        strHTML = strHTML & "</html>" & vbCrLf

        buyHelp = strHTML


    End Function

    ''' <summary>
    ''' Returns the sell screen page with the same head, styles and banner layout as buyHelp but
    ''' without the account and company sections. It repeats buyHelp's quantity, purchase price and
    ''' commission text word for word, so any change to shared wording or styling has to be made in
    ''' both functions.
    ''' </summary>
    Public Shared Function saleHelp() As String

        Dim strPath As String
        Dim strHTML As String

        strPath = ncUtils.App_Path() & "SAHelp\"

        strHTML = ""
        strHTML = strHTML & vbCrLf
        strHTML = strHTML & "<html dir=rtl>" & vbCrLf
        strHTML = strHTML & "<head>" & vbCrLf
        strHTML = strHTML & "<style type=text/css>" & vbCrLf
        strHTML = strHTML & ".heading {font-weight: bold; color: #B20411; font-family: verdana, arial;padding: 6px;}" & vbCrLf
        strHTML = strHTML & ".content {color: #FB1F51; font-family: verdana, arial; font-size: .8em;}" & vbCrLf
        strHTML = strHTML & "</style>" & vbCrLf
        strHTML = strHTML & "</head>" & vbCrLf
        strHTML = strHTML & "<body style=""padding: 0px; margin: 0px;"" oncontextmenu=""return false;"">" & vbCrLf
        strHTML = strHTML & "<h1 style=""background-color: #DFFB7E; color: #00AD15; padding: 6px;padding-right: 15px; border-bottom: solid 5px #008110; border-top: solid 1px #008110;"">المساعده - شاشة بيع الأسهم</h1>" & vbCrLf
        strHTML = strHTML & "<br>" & vbCrLf

        strHTML = strHTML & "<p class=heading>الكميه<br><span class=content>" & vbCrLf
        strHTML = strHTML & "الكميه هي عدد الأسهم التي تم شرائها." & vbCrLf
        strHTML = strHTML & "</span></p>"

        strHTML = strHTML & "<p class=heading>سعر الشراء<br><span class=content>" & vbCrLf
        strHTML = strHTML & "سعر شراء السهم الواحد، قيمة السهم عند الشراء (سعر التكلفه)." & vbCrLf
        strHTML = strHTML & "</span></p>"

        strHTML = strHTML & "<p class=heading>نسبة العموله<br><span class=content>" & vbCrLf
        strHTML = strHTML & "نسبة عمولة البنك، بأمكان المستخدم أختيار نسبة عمولة البنك التي تم ادخالها مسبقاً "
        strHTML = strHTML & "عندما تم أدخال بيانات الحساب أو بأمكان المستخدم ادخال نسبة جديده في هذه الخانه و سوف يتم " & vbCrLf
        strHTML = strHTML & "حساب مبلغ العموله عن طريق النسبه الجديده. <br>" & vbCrLf
        strHTML = strHTML & "أيضاً بأمكان المستخدم ادخال مبلغ النسبه مباشره في هذه الخانه و عندها سوف لن يقوم النظام " & vbCrLf
        strHTML = strHTML & "بحساب النسبه المؤيه بل سوف يحسب المبلغ الذي تم ادخاله." & vbCrLf
        strHTML = strHTML & "</span></p>" & vbCrLf
        strHTML = strHTML & "<img src=""" & strPath & "rate_amt_calc.gif"" alt=""طريقة حساب العموله""></img>" & vbCrLf

        strHTML = strHTML & "</body>" & vbCrLf
        strHTML = strHTML & "</html>" & vbCrLf

        saleHelp = strHTML


    End Function

End Class
