''' <summary>
''' Declares the public BackgroundForm class; these lines give it no members.
''' </summary>
Public Class BackgroundForm

End Class
