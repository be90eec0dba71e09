' Stands in for Compressor_Resources.frmCompressorResourcesMain, another program's main window: a plain empty form.
Namespace Compressor_Resources

    Public Class frmCompressorResourcesMain
        Inherits Form

        Public Sub New()
            Name = "frmCompressorResourcesMain"
            Text = "Compressor Resources"
        End Sub
    End Class

End Namespace
