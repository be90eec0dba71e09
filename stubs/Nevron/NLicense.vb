' Stands in for Nevron's licensing classes (NLicense, NLicenseManager); holds the licence it is given, keeps no key.
Namespace Nevron

    Public Class NLicense
        Public ReadOnly Property Key As String
        Public Sub New(key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class NLicenseManager
        Public Shared ReadOnly Property Instance As New NLicenseManager
        Public Property License As NLicense
        Public Property LockLicense As Boolean

        Public Sub SetLicense(license As NLicense)
            If LockLicense Then Return
            Me.License = license
        End Sub
    End Class

End Namespace
