''' <summary>
''' Each test runs in a temporary folder holding a fresh MyEmployees.mdb made from the shipped SQL,
''' the database that the adapters' connection string names.
''' </summary>
Public MustInherit Class FreshDatabase

    ''' <summary>
    ''' This is the per-test folder; RemoveDatabase deletes it with everything it holds.
    ''' </summary>
    Private folder As String
    ''' <summary>
    ''' This is the working folder from before SetUp. TearDown restores it so that later tests do
    ''' not run inside a deleted folder.
    ''' </summary>
    Private previousFolder As String

    <SetUp>
    Public Sub MakeDatabase()
        previousFolder = Environment.CurrentDirectory
        folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        ' The OleDb connection resolves MyEmployees.mdb against the current folder, so moving into
        ' this folder makes the adapters use this test's own database.
        Environment.CurrentDirectory = folder
        ' SqliteConnection creates the missing file when it opens, giving the SQLite database that
        ' the program's OleDb connection opens.
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(folder, "MyEmployees.mdb"))
            connection.Open()
            Using command = connection.CreateCommand()
                ' The whole script runs as a single command, so it must create all three tables
                ' and the five employee rows that the tests count on.
                command.CommandText = File.ReadAllText(Path.Combine(TestContext.CurrentContext.TestDirectory, "MyEmployees.sql"))
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <TearDown>
    Public Sub RemoveDatabase()
        ' The test leaves the folder first so that Directory.Delete does not target the current
        ' directory.
        Environment.CurrentDirectory = previousFolder
        Directory.Delete(folder, True)
    End Sub
End Class

<TestFixture>
Public Class Form1Tests
    Inherits FreshDatabase

    Private Shared Function Column(form As Form1, name As String) As String()
        ' FormattedValue is the displayed text, so lookups and NullValue appear as a user sees
        ' them: a job title rather than its JobID.
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(row) CStr(row.Cells(name).FormattedValue)).ToArray()
    End Function

    <Test>
    Public Sub LoadListsEmployeesWithLookedUpNamesAndNullDate()
        Using form As New Form1()
            form.Show()
            Assert.AreEqual(New String() {"Smith", "Jones", "Brown", "Taylor", "Wilson"}, Column(form, "lastname"))
            Assert.AreEqual(New String() {"Sales Representative", "Engineer", "Manager", "Accountant", "Engineer"}, Column(form, "title"))
            Assert.AreEqual(New String() {"USA", "UK", "Germany", "USA", "UK"}, Column(form, "country"))
            ' The third employee has no hire date, so CalendarCell shows the column's NullValue
            ' text.
            Assert.AreEqual("Date Not Available", Column(form, "hiredate")(2))
        End Using
    End Sub

    <Test>
    Public Sub TitleHeaderClickReloadsByJobTitle()
        Using form As New Form1()
            form.Show()
            ' Column 2 with row -1 is a header click. Form1 reacts only when the index equals
            ' DataGridViewComboBoxColumn1.Index.
            Dim click As New DataGridViewCellMouseEventArgs(2, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            ' OnColumnHeaderMouseClick is protected, so reflection calls it to raise
            ' ColumnHeaderMouseClick as a real click would.
            GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.DataGridView1, New Object() {click})
            ' SortByPosition refills Employees ordered by job title text, not by the JobID stored
            ' in the row.
            Assert.AreEqual(New String() {"Accountant", "Engineer", "Engineer", "Manager", "Sales Representative"}, Column(form, "title"))
        End Using
    End Sub

    <Test>
    Public Sub HireDatePickedInTheCalendarReachesTheTable()
        Using form As New Form1()
            form.Show()
            form.DataGridView1.CurrentCell = form.DataGridView1.Rows(2).Cells("hiredate")
            ' BeginEdit creates the picker and runs CalendarCell.InitializeEditingControl; this
            ' empty date opens on today.
            form.DataGridView1.BeginEdit(True)
            Dim picker As CalendarEditingControl = CType(form.DataGridView1.EditingControl, CalendarEditingControl)
            ' Setting Value runs OnValueChanged, which marks the cell dirty so that EndEdit writes
            ' the date back.
            picker.Value = New Date(2022, 5, 6)
            form.DataGridView1.EndEdit()
            ' The table receives a Date, not short date text, because CalendarCell's ValueType is
            ' Date.
            Assert.AreEqual(New Date(2022, 5, 6), form.MyEmployeesDataSet.Employees.Rows(2)("hiredate"))
        End Using
    End Sub

    <Test>
    Public Sub TitleComboStartsOnTheShownJobAndCommitsThePickedOne()
        Using form As New Form1()
            form.Show()
            form.DataGridView1.CurrentCell = form.DataGridView1.Rows(1).Cells("title")
            form.DataGridView1.BeginEdit(True)
            Dim editor As ComboBox = CType(form.DataGridView1.EditingControl, ComboBox)
            ' The combo box opens on the shown title because LookupComboBoxCell selects it, rather
            ' than on the first entry.
            Assert.AreEqual("Engineer", editor.Text)
            editor.SelectedIndex = editor.FindStringExact("Manager")
            form.DataGridView1.EndEdit()
            ' EndEdit stores 4, the JobID of "Manager", which
            ' LookupComboBoxCell.ParseFormattedValue looks up from the picked text.
            Assert.AreEqual(4, form.MyEmployeesDataSet.Employees.Rows(1)("title"))
        End Using
    End Sub

    <Test>
    Public Sub TitleComparerShowsTheFirstValueThenComparesText()
        Dim shown As New List(Of String)
        ' Compare shows a message box and blocks. While it waits, this timer closes every open
        ' form and records each form's type name.
        Dim closer As New Timer() With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                        shown.Add(box.GetType().Name)
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        ' 10 is greater than 9, yet the result must be negative because the comparer orders their
        ' text.
        Dim result As Integer = New TitleComparer().Compare(10, 9)
        closer.Stop()
        Assert.Less(result, 0)
        ' Exactly one box must have been closed: the one that Compare shows for its first
        ' argument.
        Assert.AreEqual(1, shown.Count)
    End Sub
End Class

<TestFixture>
Public Class TableAdapterTests
    Inherits FreshDatabase

    <Test>
    Public Sub DirectInsertUpdateAndDeleteByKey()
        Dim adapter As New EmployeesTableAdapter()
        ' Insert returns the number of rows written. The database assigns the key, so the new row
        ' is found again by its last name.
        Assert.AreEqual(1, adapter.Insert("Green", 2, 3, New Date(2023, 1, 2)))
        Dim added As DataRow = adapter.GetData().Select("lastname = 'Green'")(0)
        ' These overloads of Update and Delete take the values and the key directly, and each
        ' returns 1 when the key matches one row.
        Assert.AreEqual(1, adapter.Update("Grey", 4, 1, New Date(2024, 2, 3), CInt(added("employeeid"))))
        Dim changed As DataRow = adapter.GetData().Rows.Find(added("employeeid"))
        Assert.AreEqual(New Object() {"Grey", 4, 1, New Date(2024, 2, 3)}, New Object() {changed("lastname"), changed("title"), changed("country"), changed("hiredate")})
        Assert.AreEqual(1, adapter.Delete(CInt(added("employeeid"))))
        ' After the delete, only the five rows from the script remain.
        Assert.AreEqual(5, adapter.GetData().Rows.Count)
    End Sub

    <Test>
    Public Sub UpdateWritesChangedAndDeletedRowsLoadedWithAndWithoutDates()
        Dim adapter As New EmployeesTableAdapter()
        Dim data As New MyEmployeesDataSet()
        ' Fill leaves every row Unchanged, so Update writes only the three edits below: a name
        ' change, a new date and a deletion.
        adapter.Fill(data)
        data.Employees.Rows.Find(1)("lastname") = "Smythe"
        data.Employees.Rows.Find(3)("hiredate") = New Date(2021, 4, 5)
        data.Employees.Rows.Find(4).Delete()
        Assert.AreEqual(3, adapter.Update(data))

        Dim stored As MyEmployeesDataSet.EmployeesDataTable = adapter.GetData()
        Assert.AreEqual("Smythe", stored.Rows.Find(1)("lastname"))
        Assert.AreEqual(New Date(2021, 4, 5), stored.Rows.Find(3)("hiredate"))
        ' Find returns Nothing once the key is gone from the database.
        Assert.IsNull(stored.Rows.Find(4))
    End Sub

    <Test>
    Public Sub RowChangedInTheDatabaseSinceLoadingRaisesConcurrencyError()
        Dim adapter As New EmployeesTableAdapter()
        Dim table As MyEmployeesDataSet.EmployeesDataTable = adapter.GetData()
        ' The row changes in the database after the table was loaded, so the table's original
        ' values no longer match it.
        adapter.Update("Jonas", 2, 2, New Date(2020, 7, 15), 2)
        Dim row As DataRow = table.Rows.Find(2)
        row("country") = 3
        ' The update of the stale row affects no database row, and the adapter reports that as
        ' DBConcurrencyException.
        Assert.Throws(Of DBConcurrencyException)(Sub() adapter.Update(row))
        ' The database keeps 2, the country written by the direct Update, rather than the rejected
        ' 3.
        Assert.AreEqual(2, adapter.GetData().Rows.Find(2)("country"))
    End Sub

    <Test>
    Public Sub SortByOrdersByTitleIdAndSortByPositionByJobTitle()
        Dim adapter As New EmployeesTableAdapter()
        Dim table As New MyEmployeesDataSet.EmployeesDataTable()
        adapter.SortBy(table)
        Assert.AreEqual(New Integer() {1, 2, 2, 3, 4}, table.Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("title"))).ToArray())
        adapter.SortByPosition(table)
        ' Ordered by title text, the rows run Accountant (3), Engineer (2), Engineer (2), Manager
        ' (4), Sales Representative (1).
        Assert.AreEqual(New Integer() {3, 2, 2, 4, 1}, table.Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("title"))).ToArray())
    End Sub

    <Test>
    Public Sub JobsAndCountriesWriteThroughTheirAdapters()
        Dim jobs As New JobsTableAdapter()
        Assert.AreEqual(1, jobs.Insert("Clerk"))
        Dim data As New MyEmployeesDataSet()
        jobs.Fill(data)
        data.Jobs.Select("Title = 'Clerk'")(0)("Title") = "Senior Clerk"
        ' Only the renamed Clerk row has changed, so Update writes one row.
        Assert.AreEqual(1, jobs.Update(data))
        Assert.AreEqual(1, jobs.GetData().Select("Title = 'Senior Clerk'").Length)

        Dim countries As New CountriesTableAdapter()
        ' Row 3 is renamed through the key overload and then deleted, which leaves USA and UK.
        Assert.AreEqual(1, countries.Update("Spain", 3))
        Assert.AreEqual(1, countries.Delete(3))
        Assert.AreEqual(New String() {"USA", "UK"}, countries.GetData().Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("Name"))).ToArray())
    End Sub
End Class
