''' <summary>
''' Declares the public Background class, which adds no members of its own.
''' </summary>
Public Class Background
End Class
