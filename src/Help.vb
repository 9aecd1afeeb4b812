''' <summary>
''' Help form class, opened modally from Main's Help button.
''' </summary>
Public Class Help

End Class
