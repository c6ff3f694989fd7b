Partial Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' Version.Text starts as the format string "{0}.{1:00}", so minor 3 shows as "1.03". A second
    ''' format pass would find no placeholders.
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' This is the fallback when the assembly title is empty.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Initialize all of the text displayed on the splash screen.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
