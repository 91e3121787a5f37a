''' <summary>
''' Displays an exception's message, source and stack trace, plus optional SQL text, in text boxes
''' when the form loads, so callers set both properties before showing it.
''' </summary>
Public Class frmError
    Private SQL_TEXT As String = ""
    Public Property setSQLTEXT() As String
        Get
            Return SQL_TEXT
        End Get
        Set(ByVal value As String)
            SQL_TEXT = value
        End Set
    End Property
    Private myEX As Exception

    Public Property setEXP() As Exception
        Get
            Return myEX
        End Get
        Set(ByVal value As Exception)
            myEX = value
        End Set
    End Property

    ''' <summary>
    ''' setEXP must be assigned before the form is shown, because Load reads myEX without checking
    ''' for Nothing.
    ''' </summary>
    Private Sub frmError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_ErrMsg.Text = myEX.Message
        txt_ErrSource.Text = myEX.Source
        txt_ErrStackTrack.Text = myEX.StackTrace
        txt_ErrSQL.Text = SQL_TEXT
    End Sub
End Class
