Imports System.ComponentModel

''' <summary>
''' Text box for amounts (prices, VAT, weight sums). SetFormat holds the unit of the value ("€",
''' "kg", "%", "default", "0"); the text itself stays the plain number, because callers compute
''' with .Text. tbValue is that number.
''' </summary>
Public Class FormatTextbox
    Inherits TextBox

    Private m_format As String = "default"

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        container.Add(Me)
    End Sub

    Public Property SetFormat() As String
        Get
            Return m_format
        End Get
        Set(ByVal value As String)
            m_format = value
        End Set
    End Property

    Public Property tbValue() As Double
        Get
            Dim result As Double = 0
            Double.TryParse(Text, result)
            Return result
        End Get
        Set(ByVal value As Double)
            Text = value.ToString()
        End Set
    End Property

End Class
