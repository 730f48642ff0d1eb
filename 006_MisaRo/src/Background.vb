''' <summary>
''' Declares the public Background class; these lines give it no members.
''' </summary>
Public Class Background

End Class
