''' <summary>
''' Caption label of the templates (title bar text in Background, BackgroundForm and the statistic
''' screens). Designers cast it to Label and set only Label properties.
''' </summary>
Public Class TLabel
    Inherits Label
End Class
