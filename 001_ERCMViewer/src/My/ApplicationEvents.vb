Namespace My

    Partial Friend Class MyApplication

        ' The installer makes the viewer's registry key on Windows; a first start elsewhere makes it empty.
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ACI's eRCM Viewer\").Close()
        End Sub

    End Class

End Namespace
