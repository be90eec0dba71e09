''' <summary>
''' Opens a document with the program the desktop associates with it. Mono cannot shell-execute
''' a document on Linux (mono/mono#19836), so there xdg-open is started with it.
''' </summary>
Friend Module ShellDocument
    Friend Sub ShellOpen(ByVal path As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' A file path the program built with "\" (read through MONO_IOMAP) is given to xdg-open with "/".
            If IO.File.Exists(path) Then path = IO.Path.GetFullPath(path)
            Process.Start("xdg-open", """" & path & """")
        Else
            Process.Start(path)
        End If
    End Sub
End Module
