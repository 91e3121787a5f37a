' Entry point that shows the arrows form modally until it closes.
Option Explicit On
Module mSArrows
    Public Sub Main()
        Dim ofrmArrows As New Arrows.frmArrows
        ofrmArrows.ShowDialog()
    End Sub
End Module
