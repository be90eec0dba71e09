''' <summary>
''' Holds no members or event handlers of its own; the class body is empty.
''' </summary>
Public Class SplashForm

End Class
