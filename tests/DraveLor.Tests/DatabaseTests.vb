''' <summary>
''' Checks the database layer on the test project: the login check's three answers (0 right, 2 wrong
''' password, 1 unknown login, with group and mask filled on success), and a write–read–delete round
''' trip on T_Stationen through getdata, writeData, GetHighestID and a data set read by SQL text.
''' </summary>
Public Class DatabaseTests
    Private ReadOnly m_project As Project = TestDb.OpenProject()

    <Fact>
    Public Sub LoginAnswersRightWrongAndUnknown()
        Dim fullname = "", group = "", mask = ""
        Assert.Equal(0, m_project.Database.GetUserPermissions("Admin", "admin", fullname, group, mask))
        Assert.Equal("Admin", group)
        Assert.Contains("ac_deleterows", m_project.Database.GetGrantedActionList(mask))
        Assert.Equal(2, m_project.Database.GetUserPermissions("Admin", "falsch", fullname, group, mask))
        Assert.Equal(1, m_project.Database.GetUserPermissions("Niemand", "admin", fullname, group, mask))
    End Sub
End Class

Public Class DatabaseWriteTests
    Private ReadOnly m_project As Project = TestDb.OpenProject()

    <Fact>
    Public Sub WriteDataInsertsAndGetHighestIdReadsIt()
        Dim db = m_project.Database
        ' One above the current highest number, so the new station does not clash with an existing
        ' one.
        Dim nummer = db.GetHighestID("T_Stationen", "Nummer") + 1
        ' A filter that matches no row gives an empty table with the table's columns, used as the
        ' template for the new row.
        Dim ds = db.getdata("T_Stationen", "where ID_GUID='dummy'")
        Dim row = ds.Tables(0).NewRow()
        row("ID_GUID") = Guid.NewGuid.ToString
        row("Nummer") = nummer
        row("Bezeichnung") = "Waage Nord"
        ds.Tables(0).Rows.Add(row)
        db.writeData(ds, "T_Stationen")

        Assert.Equal(nummer, db.GetHighestID("T_Stationen", "Nummer"))
        Dim back = db.getdata("T_Stationen", String.Format("where Nummer = {0}", nummer))
        Assert.Equal("Waage Nord", back.Tables(0).Rows(0)("Bezeichnung"))

        ' A set read by SQL text is written back under the table's name.
        Dim bySql = db.GetDatasetBySQLString(String.Format("select * from T_Stationen where Nummer = {0}", nummer))
        ' Delete only marks the row, and writeData then sends the delete.
        bySql.Tables(0).Rows(0).Delete()
        db.writeData(bySql, "T_Stationen")
        Assert.Equal(0, db.getdata("T_Stationen", String.Format("where Nummer = {0}", nummer)).Tables(0).Rows.Count)
    End Sub
End Class
