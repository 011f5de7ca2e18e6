''' <summary>
''' Checks the Mackerel2 form against its DownLoad table. OpenWithThreeStudents makes a fresh folder
''' and database, adds a school, three students out of ID order and a saved login, then opens the
''' form through Main. Each fact reads the grid back through Grid or queries the table directly. The
''' last fact makes no database and expects the form to open without a message box and with an empty
''' list.
''' </summary>
Public Class DatabaseTests

    ''' <summary>
    ''' Each grid row except the new-record placeholder becomes its cell values joined by single
    ''' spaces, as in "1 Malee Chaiyo 1103700000002".
    ''' </summary>
    Private Shared Function Grid(form As Mackerel2) As String()
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).ToArray()
    End Function

    Private Shared Function OpenWithThreeStudents() As Mackerel2
        NewFolder()
        ' Students go in as IDs 3, 1, 2 and the school name ends in a space, so the opening test
        ' shows the grid ordered by ID and the label without that space.
        Query("INSERT INTO SchoolInformation VALUES ('1001', 'Ban Khlong School ');" +
              "INSERT INTO DownLoad (ID, firstName, lastName, PIN) VALUES ('3', 'Somchai', 'Boonmee', '1103700000003');" +
              "INSERT INTO DownLoad (ID, firstName, lastName, PIN) VALUES ('1', 'Malee', 'Chaiyo', '1103700000002');" +
              "INSERT INTO DownLoad (ID, firstName, lastName, PIN) VALUES ('2', 'Anan', 'Arun', '1103700000001')")
        IO.File.WriteAllLines("C:\Mackerel\MackerelUser.txt", {"teacher", "pass1"})
        Return OpenFromMain(Of Mackerel2)()
    End Function

    <Fact>
    Public Sub OpeningShowsTheSchoolAndTheDownLoadList()
        Dim form As Mackerel2 = OpenWithThreeStudents()
        Assert.Equal("1001   Ban Khlong School", form.LblName.Text)
        Assert.Equal({"teacher", "pass1"}, {form.InputEmail.Text, form.InputPassword.Text})
        Assert.Equal("C:\Mackerel\Mackerel.accdb   3 Records", form.LblRecord.Text)
        Assert.Equal({"1 Malee Chaiyo 1103700000002", "2 Anan Arun 1103700000001", "3 Somchai Boonmee 1103700000003"}, Grid(form))
        Assert.Equal("Malee", form.ComboBox1.SelectedValue)
    End Sub

    <Fact>
    Public Sub SortButtonOrdersTheGridByItsColumn()
        Dim form As Mackerel2 = OpenWithThreeStudents()
        form.Button6.PerformClick()
        ' Anan, Malee, Somchai is also ascending PIN order, so this assertion holds whether
        ' Button6 sorts by first name or by PIN.
        Assert.Equal({"2 Anan Arun 1103700000001", "1 Malee Chaiyo 1103700000002", "3 Somchai Boonmee 1103700000003"}, Grid(form))
    End Sub

    <Fact>
    Public Sub DeleteEmptiesTheTableAndTheGrid()
        Dim form As Mackerel2 = OpenWithThreeStudents()
        form.DeleteBtn.PerformClick()
        Assert.Empty(Grid(form))
        ' The table is read through a new connection, so the rows must really be deleted, not only
        ' hidden from the grid.
        Assert.Equal(0, Query("SELECT * FROM DownLoad").Rows.Count)
    End Sub

    <Fact>
    Public Sub WithoutDatabaseTheFormOpensWithAnEmptyList()
        NewFolder(database:=False)
        Dim form As Mackerel2 = OpenFromMain(Of Mackerel2)()
        Assert.Empty(Messages)
        Assert.Empty(Grid(form))
    End Sub
End Class
