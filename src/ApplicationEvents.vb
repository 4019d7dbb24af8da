Namespace My
    Partial Friend Class MyApplication
        ' The picture to show is the first command-line argument, as a viewer is opened from a
        ' file manager. Started with none, the main window stays empty.
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If e.CommandLine.Count > 0 Then Frmmain.realname = IO.Path.GetFullPath(e.CommandLine(0))
        End Sub
    End Class
End Namespace
