Imports System.ComponentModel

''' <summary>
''' Text box of the rework screen (Waegung_standart_NB: customer, material and container number).
''' </summary>
Public Class TTextBox
    Inherits TextBox

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        container.Add(Me)
    End Sub
End Class
