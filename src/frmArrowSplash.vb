Public NotInheritable Class frmArrowSplash

    Private Sub frmArrowSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the application title label.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' With no title set, the assembly name is shown instead.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' The designer text "Version {0}.{1:00}" is the format string here, so version 1.5 shows
        ' as "Version 1.05".
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub ApplicationTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplicationTitle.Click

    End Sub
End Class
