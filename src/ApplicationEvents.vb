Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' frmMain_Load writes Settings.ini and opens the database in sAppData, so the folder must
        ''' exist before the main form loads.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            IO.Directory.CreateDirectory(sAppData)
        End Sub

    End Class

End Namespace
