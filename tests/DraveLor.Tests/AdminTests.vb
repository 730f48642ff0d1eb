Imports System.ComponentModel

''' <summary>
''' Administration through its screens: users and their passwords, user groups and their actions,
''' system fields. Each screen is shown in a window (so that its Load runs), as the main window does.
''' </summary>
Public Class AdminTests
    Implements IDisposable

    ''' <summary>
    ''' Every test instance opens the test project here, and all screens and database checks below
    ''' go through this one instance.
    ''' </summary>
    Private ReadOnly P As Project = TestDb.OpenProject()
    ''' <summary>
    ''' Windows opened by Zeige, kept so that Dispose can close them.
    ''' </summary>
    Private ReadOnly m_fenster As New List(Of Form)

    Public Sub New()
        ' Dispose runs before the test so that rows left by an earlier run are removed first:
        ' users and groups with the AdminTest prefix, the test action and the AdminTest system
        ' fields. No window exists yet, so only the deletes take effect here.
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In m_fenster : f.Close() : Next
        ' Rows are matched by name prefix, so any login or group a test creates is removed as long
        ' as its name starts with AdminTest.
        P.Database.ExecuteNonQuery("delete from USERS where Login like 'AdminTest%'")
        P.Database.ExecuteNonQuery("delete from USERGROUPS where Name like 'AdminTest%'")
        P.Database.ExecuteNonQuery("delete from ACTIONS where Name = 'x_ac_deleterows'")
        P.Database.ExecuteNonQuery("delete from SYSTEM_FIELDS where TABLENAME = 'AdminTest'")
    End Sub

    ''' <summary>
    ''' The screen is a control rather than a window, so it is placed on a new 1000x800 form and
    ''' shown, which raises its Load. The form is recorded so that Dispose closes it.
    ''' </summary>
    Private Function Zeige(Of T As Control)(ByVal screen As T) As T
        Dim f As New Form With {.Size = New Size(1000, 800)}
        m_fenster.Add(f)
        f.Controls.Add(screen)
        f.Show()
        Return screen
    End Function

    ' Runs the action while a question is answered Yes and the password dialog is answered: with
    ' the password typed twice and "set", or (Nothing) closed like its window button.
    Private Shared Sub MitKennwort(ByVal kennwort As String, ByVal aufruf As Action)
        ' A Windows Forms timer ticks on the UI thread, so its ticks still arrive while aufruf
        ' waits in a modal dialog's message loop. Every 20 ms it answers whatever is open.
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               ' The open forms are copied with ToList first, because clicking Yes
                               ' can close a form and change Application.OpenForms during the
                               ' loop.
                               For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                   f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Yes")?.PerformClick()
                               Next
                               For Each d In Application.OpenForms.OfType(Of SetPassword).ToList()
                                   If kennwort Is Nothing Then d.Close() : Continue For
                                   d.m_password.Text = kennwort : d.m_passwordcheck.Text = kennwort
                                   d.m_setpassword.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            aufruf()
        Finally
            ' The timer is disposed in Finally so that it stops even when aufruf throws. Otherwise
            ' it would keep clicking buttons in later tests.
            t.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the login check's code: 0 for a right password, 2 for a wrong one, 1 for an unknown
    ''' login (see the asserts below and in DatabaseTests). The name, group and mask outputs are not
    ''' used.
    ''' </summary>
    Private Function Anmeldung(ByVal login As String, ByVal kennwort As String) As Integer
        Dim name = "", gruppe = "", maske = ""
        Return P.Database.GetUserPermissions(login, kennwort, name, gruppe, maske)
    End Function

    ' Selects the grid row whose cell in the column holds the value; sorted first, so that the
    ' grid's row order differs from the table's.
    Private Shared Sub Waehle(ByVal grid As DataGridView, ByVal spalte As String, ByVal wert As String)
        grid.Sort(grid.Columns(spalte), ListSortDirection.Ascending)
        grid.ClearSelection()
        ' First throws if no row holds the value. The cell is compared as text, exactly.
        grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(spalte).Value) = wert).Selected = True
    End Sub

    ''' <summary>
    ''' Adds two users on the users screen, sets a password for each through the dialog, then checks
    ''' that closing the dialog keeps a password and that deleting a user stops its login.
    ''' </summary>
    <Fact>
    Public Sub PasswordSetOnTheUsersScreenLogsTheUserIn()
        Dim screen = Zeige(New User(P))
        ' b is added before a, so the sort in Waehle moves the newest row away from the end. The
        ' password must therefore go to the selected login, not to the last row.
        For Each login In {"AdminTest_b", "AdminTest_a"}
            screen.m_btnAddNewLogin.PerformClick()
            Dim tabelle = CType(screen.m_DataGrid.DataSource, DataTable)
            ' The row added by the button is the DataTable's last row, and its Login is written
            ' there directly.
            tabelle.Rows(tabelle.Rows.Count - 1)("Login") = login
            Waehle(screen.m_DataGrid, "m_gridcolumn_Login", login)
            MitKennwort("pw-" & login, Sub() screen.m_setpassword.PerformClick())
        Next
        Assert.Equal(0, Anmeldung("AdminTest_a", "pw-AdminTest_a"))
        Assert.Equal(2, Anmeldung("AdminTest_a", "1234"))
        Assert.Equal(0, Anmeldung("AdminTest_b", "pw-AdminTest_b"))

        ' Closed with its window button, the dialog leaves the selected user's password as it was.
        Waehle(screen.m_DataGrid, "m_gridcolumn_Login", "AdminTest_b")
        MitKennwort(Nothing, Sub() screen.m_setpassword.PerformClick())
        Assert.Equal(0, Anmeldung("AdminTest_b", "pw-AdminTest_b"))

        ' The delete only asks a Yes question. Nothing closes any password dialog that might open.
        ' The selected user, b, becomes unknown (1), while a still logs in (0).
        MitKennwort(Nothing, Sub() screen.m_deleteRow.PerformClick())
        Assert.Equal(1, Anmeldung("AdminTest_b", "pw-AdminTest_b"))
        Assert.Equal(0, Anmeldung("AdminTest_a", "pw-AdminTest_a"))
    End Sub

    <Fact>
    Public Sub RevokedActionIsGoneAtTheNextLogin()
        ' Action 9901 is a test action. Group AdminTest_b gets the mask "0", which grants nothing,
        ' and serves to show that edits reach only the selected group.
        P.Database.ExecuteNonQuery("insert into ACTIONS (ID, Name) values (9901, 'x_ac_deleterows')")
        P.Database.ExecuteNonQuery("insert into USERGROUPS (ID, Name, Mask) values (9901, 'AdminTest_b', '0')")
        ' User AdminTest_g has the password "g", encrypted the way the login check compares it,
        ' and belongs to AdminTest_a, the group the screen creates next.
        P.Database.ExecuteNonQuery(String.Format("insert into USERS values (9901, 'AdminTest_g', 'G', 'G', '{0}', 'AdminTest_a')", New Winscale_Utils.crypt().encryptString("g")))
        Dim screen = Zeige(New Usergroups(P))
        screen.m_btnAddNewLogin.PerformClick()
        Dim tabelle = CType(screen.m_datagrid.DataSource, DataTable)
        tabelle.Rows(tabelle.Rows.Count - 1)("Name") = "AdminTest_a"
        Waehle(screen.m_datagrid, "m_gridcolumn_Name", "AdminTest_a")
        ' Three actions are granted and ac_deleterows is then revoked, so two remain.
        For Each aktion In {"x_ac_deleterows", "ac_deleterows", "ac_addnewrows"}
            screen.m_list_actions.SelectedItem = aktion
            screen.m_btnAddPermission.PerformClick()
        Next
        screen.m_list_granted_Actions.SelectedItem = "ac_deleterows"
        screen.m_btnRemovePermission.PerformClick()

        Dim maske = P.Database.ExecuteScalarString("select Mask from USERGROUPS where Name = 'AdminTest_a'")
        ' The stored mask lists the remaining actions joined by ";" with a trailing "0". Its order
        ' is not the order in which the actions were granted.
        Assert.Equal("ac_addnewrows;x_ac_deleterows;0", maske)
        Assert.Equal("0", P.Database.ExecuteScalarString("select Mask from USERGROUPS where Name = 'AdminTest_b'"))
        ' GetGrantedActionList parses the mask back into the action names, without the trailing
        ' "0".
        Assert.Equal({"ac_addnewrows", "x_ac_deleterows"}, P.Database.GetGrantedActionList(maske).OrderBy(Function(a) a))

        ' The group's user logs in: add rows yes, delete rows no.
        Dim login As New Login(P)
        ' The real login form is filled and confirmed, which loads the group's actions into
        ' P.SecurityList.
        login.Show()
        login.m_login.Text = "AdminTest_g" : login.m_password.Text = "g"
        login.OK_Button.PerformClick()
        Assert.Contains("ac_addnewrows", P.SecurityList)
        Assert.DoesNotContain("ac_deleterows", P.SecurityList)
        ' A list screen opened after the login shows or hides its add and delete buttons according
        ' to P.SecurityList.
        Dim liste = Zeige(New Stationen(P) With {.LinkedTable = "T_Stationen"})
        Assert.True(liste.m_btnAddnewRow.Visible)
        Assert.False(liste.m_btnRowDelete.Visible)
    End Sub

    <Fact>
    Public Sub GroupAddedAfterADeleteIsStoredInsteadOfTheDeletedOne()
        ' Inserted directly so that the screen loads the group as an existing row that can be
        ' deleted.
        P.Database.ExecuteNonQuery("insert into USERGROUPS (ID, Name, Mask) values (9902, 'AdminTest_c', '0')")
        Dim screen = Zeige(New Usergroups(P))
        Dim grid = screen.m_datagrid
        grid.ClearSelection()
        grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("m_gridcolumn_Name").Value) = "AdminTest_c").Selected = True
        ' The delete is confirmed with Yes, and any password dialog is closed.
        MitKennwort(Nothing, Sub() screen.m_deleteRow.PerformClick())
        screen.m_btnAddNewLogin.PerformClick()
        ' The user names the new group in its selected row.
        grid.CurrentCell = grid.SelectedRows(0).Cells("m_gridcolumn_Name")
        ' The name is typed through the grid's editing control, so the change passes through the
        ' same edit events as a typed name would.
        grid.BeginEdit(True)
        grid.EditingControl.Text = "AdminTest_d"
        grid.EndEdit()
        ' group_concat over all AdminTest groups yields only "AdminTest_d": the deleted
        ' AdminTest_c is gone, and the new group is stored once.
        Assert.Equal("AdminTest_d", P.Database.ExecuteScalarString("select group_concat(Name) from USERGROUPS where Name like 'AdminTest%'"))
    End Sub

    <Fact>
    Public Sub SystemFieldEditedOnTheScreenIsReadBack()
        ' Two fields of table AdminTest: Nummer is visible and shown in the filter, Name is
        ' neither.
        P.Database.ExecuteNonQuery("insert into SYSTEM_FIELDS (TABLENAME, NAME, HEADER, SORTORDER, ISVISIBLE, SHOWINFILTER, ID_GUID) values ('AdminTest','Nummer','Nummer',1,'Y','Y','admintest-1'), ('AdminTest','Name','Name',2,'N','N','admintest-2')")
        Dim screen = Zeige(New Systemfields(P))
        ' Lists the ID_GUIDs of the rows the DataView holds at the moment of each call.
        Dim gezeigt = Function() screen.m_DataView.Cast(Of DataRowView).Select(Function(r) CStr(r("ID_GUID"))).ToList()
        Waehle(screen.m_DataGrid, "m_ID_GUID", "admintest-2")
        ' With a row of table AdminTest selected, the table filter keeps both AdminTest rows, so
        ' the count is 2.
        screen.FilterTableName.PerformClick()
        Assert.Equal(2, screen.m_DataView.Count)
        ' The visibility filter combines with the table filter: only the visible AdminTest row
        ' remains, and no row of another table.
        screen.ShowAllVisibleColumns.PerformClick()
        Assert.Equal({"admintest-1"}, gezeigt())
        screen.ResetFilter.PerformClick()
        ' After the reset, the filter on shown-in-filter fields covers all tables, so only
        ' membership is checked.
        screen.ShowAllFilteredColumns.PerformClick()
        Assert.Contains("admintest-1", gezeigt())
        Assert.DoesNotContain("admintest-2", gezeigt())

        ' Header, width and visibility edited in the grid, the rows sorted by name.
        For Each zelle In {Tuple.Create("m_Header", CObj("Nr.")), Tuple.Create("m_SIZE", CObj(42)), Tuple.Create("m_ISVISIBLE", CObj("N"))}
            ' The row is selected again on each pass, because the sort in Waehle and the previous
            ' edit can change its index.
            Waehle(screen.m_DataGrid, "m_ID_GUID", "admintest-1")
            Dim r = screen.m_DataGrid.SelectedRows(0).Index, c = screen.m_DataGrid.Columns(zelle.Item1).Index
            screen.m_DataGrid(c, r).Value = zelle.Item2
            ' The end-of-edit handler is called directly with the cell's position, as the grid
            ' would call it after an edit, and it writes the change to SYSTEM_FIELDS.
            screen.m_DataGrid_CellEndEdit(Nothing, New DataGridViewCellEventArgs(c, r))
        Next
        ' Column definitions are read back from the database and keyed by the field's NAME.
        Dim feld = P.Database.ReadColumDefinitionsFromSystemfield("AdminTest")("Nummer")
        Assert.Equal({"Nr.", "42", "N"}, {feld.Header, CStr(feld.Size), CStr(feld.IsVisible)})
    End Sub
End Class
