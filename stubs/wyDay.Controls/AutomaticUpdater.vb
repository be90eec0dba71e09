' Stands in for wyDay.Controls (wyBuild AutomaticUpdater): no update server here, so a check finds no update.
Namespace wyDay.Controls

    Public Enum UpdateType
        Automatic
        DoNothing
    End Enum

    Public Class BeforeArgs
        Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    Public Class AutomaticUpdater
        Inherits Control

        Public Event BeforeDownloading(sender As Object, e As BeforeArgs)

        Public Property UpdateType As UpdateType = UpdateType.Automatic
        Public Property KeepHidden As Boolean

        Public ReadOnly Property ClosingForInstall As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Returns False without checking; the real control starts an update check.
        ''' </summary>
        Public Function ForceCheckForUpdate() As Boolean
            Return False
        End Function

        Public Sub Cancel()
        End Sub
    End Class

End Namespace
