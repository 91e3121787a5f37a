Option Strict On
Option Explicit On 
Public Class frmSASplash

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Runs after the designer's 667 by 271 size is applied, so this smaller outer size is the one
    ''' shown.
    ''' </summary>
    Private Sub frmSASplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 599
        Me.Height = 226
    End Sub
End Class
