Partial Public NotInheritable Class SplashScreen1

    Public Sub New()
        ' Keeps the splash screen open for at least 3000 ms.
        My.Application.MinimumSplashScreenDisplayTime = 3000
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Legen Sie die Formulartitel auf den (aus den Projekteigenschaften geänderten) Anwendungstitel fest.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' Falls back to the settings value when the assembly has no title.
            ApplicationTitle.Text = My.Settings.Programmname
        End If

        ' Replaces the designer text, so its placeholder format is never shown.
        Version.Text = My.Settings.Programmversion

        ' Urheberechtsinformationen anpassen.
        Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
