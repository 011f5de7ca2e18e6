''' <summary>
''' Tests the upload form against an UpLoad table of two students, one with every parent and code
''' column filled and one with only ID, names and cifNo, opened through Main's button in a fresh
''' folder and database.
''' </summary>
Public Class UploadTests

    Private Shared Function OpenWithTwoStudents() As Mackerel
        NewFolder()
        Query("INSERT INTO SchoolInformation VALUES ('1001', 'Ban Khlong School');" +
              "INSERT INTO UpLoad (ID, firstNameTh, lastNameTh, cifNo, fatherFirstNameTh, fatherLastNameTh, fatherCifNo, motherFirstNameTh, motherLastNameTh, motherCifNo, parentFirstNameTh, parentLastNameTh, parentCifNo, titleCode, bloodCode, Field01) " +
              "VALUES ('101', 'Anan', 'Arun', '110370', 'Dee', 'Arun', '310370', 'Mali', 'Arun', '320370', 'Dee', 'Arun', '310370', '001', 'AB', 'M');" +
              "INSERT INTO UpLoad (ID, firstNameTh, lastNameTh, cifNo) VALUES ('102', 'Somchai', 'Boon', '110371')")
        Return OpenFromMain(Of Mackerel)()
    End Function

    <Fact>
    Public Sub OpeningListsTheUpLoadStudentsAndChoosingOneFillsItsBoxes()
        Dim form As Mackerel = OpenWithTwoStudents()
        Assert.Equal("1001   Ban Khlong School", form.LblName.Text)
        Assert.Equal("C:\Mackerel\Mackerel.accdb   2 Records", form.LblRecord.Text)
        Assert.Equal(2, form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))

        form.ComboBox1.SelectedIndex = 1
        ' The expected first name differs from the stored Somchai, so the form does not put the
        ' raw column value in that box.
        Assert.Equal({"102", "imoahSc", "Boon", "110371"}, {form.TextID.Text, form.TxtfirstNameTh.Text, form.TxtlastNameTh.Text, form.TxtcifNo.Text})
        ' Going from the sparse row back to the full one checks that the father and mother boxes
        ' come from the chosen row.
        form.ComboBox1.SelectedIndex = 0
        Assert.Equal({"101", "Anan", "Dee", "Arun", "310370", "Mali", "320370"}, {form.TextID.Text, form.TxtfirstNameTh.Text, form.TxtfatherFirstNameTh.Text, form.TxtfatherLastNameTh.Text, form.TxtfatherCifNo.Text, form.TxtmotherFirstNameTh.Text, form.txtmotherCifNo.Text})
        Assert.True(form.SendToDMC.Enabled)
    End Sub
End Class
