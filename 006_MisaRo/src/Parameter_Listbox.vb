Option Explicit On
''' <summary>
''' Panel offering fixed choices. The list is filled once, in the constructor.
''' </summary>
Public Class Parameter_Listbox


    Private m_ParentForm As Filter
    Private m_Filterlist As New Dictionary(Of String, String)
    ''' <summary>
    ''' Constructor 
    ''' </summary>
    ''' <param name="parentForm">Reference auf den Aufrufer (Filter wird mit ShowDialog(Me aufgerufen))</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal parentForm As Filter, ByVal FilterList As Dictionary(Of String, String))

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()
        ' Referenzobjekt übernehmen
        Me.m_ParentForm = parentForm
        ' Tabellennamen in eigene Datenstruktur übernehmen
        Me.m_Filterlist = FilterList
        ' Listeninhalt hinzufügen
        Me.LoadItemData()
    End Sub
    ''' <summary>
    ''' Zeigt die Listeninhalte in der Listbox an
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadItemData()
        ' für jeden Wert aus der Dictionary wird ein Eintrag in die Listbox erzeugt
        For Each tmpEntry As String In Me.m_Filterlist.Values
            ' Only the values are listed, in the dictionary's enumeration order. Duplicate values
            ' appear as separate entries.
            Me.ui_lb_parameter.Items.Add(tmpEntry)
        Next
    End Sub

    Private Sub ui_lb_parameter_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ui_lb_parameter.MouseDoubleClick
        ' Needs a selected grid row and a selected list item. Single quotes are doubled before the
        ' value is wrapped, so O'Brien becomes 'O''Brien'.
        If Me.ui_lb_parameter.SelectedItems.Count = 0 Then Exit Sub
        Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(1).Value = Me.m_ParentForm.BuildFieldString(Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(1).Value, Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(0).Value, "'" & Replace(CStr(Me.ui_lb_parameter.SelectedItems(0)), "'", "''") & "'")
        Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(6).Value = Me.m_ParentForm.BuildFieldString(Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(6).Value, Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(5).Value, "'" & Replace(CStr(Me.ui_lb_parameter.SelectedItems(0)), "'", "''") & "'")
    End Sub
End Class
