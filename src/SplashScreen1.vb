Partial Public NotInheritable Class SplashScreen1

''' <summary>
''' Replaces the designer text with assembly info. The version pattern {0}.{1:00} turns version 1.5
''' into "1.05".
''' </summary>
Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set up the dialog text at runtime according to the application's assembly information.  

        '...by setting the application title (which can be different than the assembly title)

        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' An empty assembly title falls back to the assembly name, so the title label still
            ' shows a name.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        '...by setting all the other controls on its form
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub ApplicationTitle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApplicationTitle.Click

    End Sub
End Class
