Public NotInheritable Class SplashScreen1

    'Splash screen: title and version come from the assembly (My.Application.Info).
    'Timer1 closes it after Interval ms; with Timer1 disabled it stays until it is clicked.

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Version.Text = String.Format("Version {0}.{1:00}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub SplashScreen1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, ApplicationTitle.Click, Version.Click
        Me.Close()
    End Sub

End Class
