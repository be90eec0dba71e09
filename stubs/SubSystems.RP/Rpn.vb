' Stands in for SubSystems.RP (RTF to PDF converter): the conversion is handed to LibreOffice
' (soffice --headless --convert-to pdf). A converted buffer holds the PDF's bytes, one character each.
Namespace SubSystems.RP

    Public Class Rpn
        Private Shared ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)

        Public Shared Sub RpsSetLicenseInfo(key As String, id As String, company As String)
        End Sub

        Public Function RpsConvertBuffer(rtf As String) As String
            Dim work = IO.Path.Combine(IO.Path.GetTempPath(), "rps" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(work)
            Try
                Dim rtfPath = IO.Path.Combine(work, "report.rtf")
                IO.File.WriteAllText(rtfPath, rtf, Latin1)
                Dim pdfPath = IO.Path.Combine(work, "report.pdf")
                RpsConvertFile(rtfPath, pdfPath)
                Return Latin1.GetString(IO.File.ReadAllBytes(pdfPath))
            Finally
                IO.Directory.Delete(work, True)
            End Try
        End Function

        Public Sub RpsWriteToFile(path As String, data As String)
            IO.File.WriteAllBytes(path, Latin1.GetBytes(data))
        End Sub

        Public Sub RpsConvertFile(rtfPath As String, pdfPath As String)
            Dim outDir = IO.Path.Combine(IO.Path.GetTempPath(), "rps" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(outDir)
            Try
                Dim src = IO.Path.Combine(outDir, "in.rtf")
                IO.File.Copy(rtfPath, src)
                Dim psi As New ProcessStartInfo("soffice",
                    "-env:UserInstallation=file://" & outDir & "/profile --headless --convert-to pdf --outdir """ & outDir & """ """ & src & """")
                psi.UseShellExecute = False
                psi.RedirectStandardOutput = True
                psi.RedirectStandardError = True
                Using p = Process.Start(psi)
                    Dim err = p.StandardError.ReadToEndAsync()
                    p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    Dim pdf = IO.Path.Combine(outDir, "in.pdf")
                    If Not IO.File.Exists(pdf) Then Throw New Exception("RTF to PDF conversion failed: " & err.Result)
                    If IO.File.Exists(pdfPath) Then IO.File.Delete(pdfPath)
                    IO.File.Move(pdf, pdfPath)
                End Using
            Finally
                IO.Directory.Delete(outDir, True)
            End Try
        End Sub
    End Class

End Namespace
