Imports DraveLor

Public Class TemplateTests
    Private ReadOnly m_project As Project = TestDb.OpenProject()

    <Fact>
    Public Sub ListScreenShowsSystemFieldHeadersFiltersAndSavesAnEdit()
        Dim db = m_project.Database
        ' The test rows and their field definition are replaced, so every run starts from the same
        ' state.
        db.ExecuteNonQuery("delete from T_Stationen where ID_GUID like 'tpl-%'")
        db.ExecuteNonQuery("insert into T_Stationen (ID_GUID, Nummer, Bezeichnung) values ('tpl-1', 901, 'Tpl Nord'), ('tpl-2', 902, 'Tpl Süd')")
        db.ExecuteNonQuery("delete from SYSTEM_FIELDS where TABLENAME='T_Stationen'")
        ' One definition for Bezeichnung: header Station, width 150, offered in the filter dialog
        ' as a text field. Nummer is left without one.
        db.ExecuteNonQuery("insert into SYSTEM_FIELDS (TABLENAME, NAME, HEADER, SIZE, SHOWINFILTER, FILTERTYPE, ID_GUID) values ('T_Stationen', 'Bezeichnung', 'Station', 150, 'Y', 'Text', 'tpl-sf')")
        ' Rights are given directly, without a login.
        m_project.SecurityList = New List(Of String) From {"ac_addnewrows", "ac_deleterows", "ac_modifyrows"}
        ' LinkedTable is set before the screen is added and shown.
        Dim screen As New Stationen(m_project) With {.LinkedTable = "T_Stationen", .Dock = DockStyle.Fill}
        Dim f As New Form
        f.Controls.Add(screen)
        f.Show()
        Try
            Dim col = screen.m_DataGrid.Columns("Bezeichnung")
            Assert.Equal({"Station", "150"}, {col.HeaderText, CStr(col.Width)})
            ' A column without a definition gets one.
            Assert.True(db.ReadColumDefinitionsFromSystemfield("T_Stationen").ContainsKey("Nummer"))
            ' Quick filter boxes are named after their column plus _F_s. "Tpl S" leaves only
            ' tpl-2.
            Dim filter = screen.Controls.Find("Bezeichnung_F_s", True).Single()
            filter.Text = "Tpl S"
            Assert.Equal("tpl-2", screen.m_DataView.Cast(Of DataRowView).Single()("ID_GUID"))
            ' The edit goes through the grid's end-of-edit handler, as a user's would.
            filter.Text = ""
            Dim zeile = screen.m_DataGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ID_GUID").Value) = "tpl-2")
            zeile.Cells("Bezeichnung").Value = "Tpl Ost"
            ' Setting Value does not raise CellEndEdit, so the handler is called with the cell's
            ' column and row.
            screen.m_DataGrid_CellEndEdit(screen.m_DataGrid, New DataGridViewCellEventArgs(col.Index, zeile.Index))
            Assert.Equal("Tpl Ost", db.getdata("T_Stationen", "where ID_GUID='tpl-2'").Tables(0).Rows(0)("Bezeichnung"))

            ' The filter dialog offers the fields marked for it and narrows the rows by its condition.
            CType(screen.Controls.Find("m_btnOpenFilterDialog", True).Single(), Button).PerformClick()
            ' PerformClick returns with the dialog still open, so the dialog is looked up among
            ' the open forms. Single fails unless exactly one field (Bezeichnung) is offered.
            Dim dialog = Application.OpenForms.OfType(Of MisaRo.Filter).Single()
            Dim feld = CType(dialog.Controls.Find("ui_GridView", True).Single(), DataGridView).Rows.Cast(Of DataGridViewRow).Single()
            ' Cell 1 takes the condition by header and cell 6 by column name; accepting leaves
            ' only tpl-1.
            feld.Cells(1).Value = "Station = 'Tpl Nord'"
            feld.Cells(6).Value = "Bezeichnung = 'Tpl Nord'"
            CType(dialog.Controls.Find("ui_accept", True).Single(), Button).PerformClick()
            Assert.Equal("tpl-1", screen.m_DataView.Cast(Of DataRowView).Single()("ID_GUID"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
