''' <summary>
''' Declares the class only; it adds no members or event handlers.
''' </summary>
Public Class myPleaseMakeASelection

End Class
