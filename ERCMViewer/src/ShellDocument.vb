''' <summary>
''' Opens a document with the program the desktop associates with it. Mono cannot shell-execute
''' a document on Linux (mono/mono#19836), so there xdg-open is started with it.
''' </summary>
Friend Module ShellDocument
    Friend Sub ShellOpen(ByVal path As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' A file path the program built with "\" (read through MONO_IOMAP) is given to xdg-open with "/";
            ' a file that isn't there fails as Process.Start does, while a link (scheme:…) goes on.
            If IO.File.Exists(path) Then
                path = IO.Path.GetFullPath(path)
            ElseIf path <> "" AndAlso Not path Like "[A-Za-z]?*:*" Then
                Throw New IO.FileNotFoundException("File not found.", path)
            End If
            Process.Start("xdg-open", """" & path & """")
        Else
            Process.Start(path)
        End If
    End Sub
End Module
