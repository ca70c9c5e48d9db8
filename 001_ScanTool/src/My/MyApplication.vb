Namespace My
Partial Friend Class MyApplication
    ''' <summary>
    ''' Occurs once the application's main form is ready to be run.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        ' Startup fires before OnCreateMainForm, so language selection finishes before Form1 is
        ' created.
        Dim f As New SelectLanguage
        f.LoadSettingsAndShow(False)
        f.Dispose()
        f = Nothing
    End Sub
End Class
End Namespace
