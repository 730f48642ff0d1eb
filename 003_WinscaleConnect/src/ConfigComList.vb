''' <summary>
''' The list of the COM ports (items in ConfigComListItems). Configuration holds one; nothing reads
''' from it yet.
''' </summary>
Public Class ConfigComList
End Class
