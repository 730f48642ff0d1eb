''' <summary>
''' Declares the public BackgroundForm class, which adds no members of its own.
''' </summary>
Public Class BackgroundForm
End Class
