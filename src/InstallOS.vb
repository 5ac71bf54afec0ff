''' <summary>
''' Declares the form class without any behaviour of its own.
''' </summary>
Public Class InstallOS

End Class
