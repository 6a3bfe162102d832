Imports System.IO

Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Ticks are handled on the UI thread, so the first tick cannot run until Load has finished
        ' setting the labels.
        Timer1.Start()
        ' Set up the dialog text at runtime according to the application's assembly information.  

        'Application title
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            'If the application title is missing, use the application name, without the extension
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        'Format the version information using the text set into the Version control at design time as the
        '  formatting string.  This allows for effective localization if desired.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        'Copyright info
        Copyright.Text = My.Application.Info.Copyright

    End Sub

    ''' <summary>
    ''' The designer leaves Maximum, Step and Interval at their defaults (100, 10 and 100 ms). That
    ''' gives ten steps showing 10% to 100%, then a hide on the eleventh tick, about 1.1 s in all.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If ProgressBar1.Value = ProgressBar1.Maximum Then
            Timer1.Stop()
            ' The form is hidden, not closed or disposed.
            Me.Hide()
        Else
            ProgressBar1.PerformStep()
            LblPercent.Text = ProgressBar1.Value & "%"

        End If
    End Sub

End Class
