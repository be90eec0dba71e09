Namespace My

    Partial Friend Class MyApplication

        ' The installer makes the viewer's registry key on Windows; a first start elsewhere makes it empty,
        ' and the application data folder (start-up view, load-step check states) where a new user lacks it.
        ' An empty Language (Options > Change Language) asks for a language; the stored one sets the UI culture.
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
            Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ACI's eRCM Viewer\")
                If Equals(key.GetValue("Language"), "") Then key.SetValue("Language", PickLanguage())
                If key.GetValue("Language", "") <> "" Then Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(CStr(key.GetValue("Language")))
            End Using
        End Sub

        ''' <summary>Offers the languages that the Translate resources hold; returns the chosen culture's name.</summary>
        Private Function PickLanguage() As String
            Dim list As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "NativeName", .DataSource = Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.AllCultures).Where(
                Function(c) c.Name <> "" AndAlso PlotHelpers.LocalizedText.GetResourceSet(c, True, False) IsNot Nothing).ToArray()}
            Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            Using f As New Form With {.Text = "eRCM Viewer - Language", .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(300, 200), .TopMost = True, .AcceptButton = ok}
                f.Controls.AddRange({list, ok})
                f.ShowDialog()
                Return CType(list.SelectedItem, Globalization.CultureInfo).Name
            End Using
        End Function

    End Class

End Namespace
