''' <summary>
''' Declares the splash form, with no code of its own.
''' </summary>
Public Class FormSplash

End Class
